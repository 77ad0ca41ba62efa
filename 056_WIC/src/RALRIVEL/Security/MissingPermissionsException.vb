Option Strict On
Option Explicit On

Namespace WIC.Security

    ''' ---
    ''' <summary>
    ''' Indicates a failure to find permissions for a given role.
    ''' </summary>
    Public Class MissingPermissionsException
        Inherits SecurityException

        ''' <summary>
        ''' The role passed to the constructor, stored as given with no Nothing check.
        ''' </summary>
        Public ReadOnly Property Role() As Role
            Get
                Return mRole
            End Get
        End Property
        Private mRole As Role

        ''' ---
        ''' <summary>
        ''' Constructs a MissingPermissionsException for a given role.
        ''' </summary>
        Sub New(ByVal role As Role)
            ' Each constructor first builds the SecurityException base, then stores the role.
            MyBase.New()
            mRole = role
        End Sub

        ''' ---
        ''' <summary>
        ''' Constructs a MissingPermissionsException for a given role with a given message.
        ''' </summary>
        Sub New(ByVal role As Role, ByVal message As String)
            ' The message goes to the base exception; only the role is kept here.
            MyBase.New(message)
            mRole = role
        End Sub

        ''' ---
        ''' <summary>
        ''' Constructs a MissingPermissionsException for a given role with a given message and inner exception.
        ''' </summary>
        Sub New(ByVal role As Role, ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
            mRole = role
        End Sub

    End Class

End Namespace
