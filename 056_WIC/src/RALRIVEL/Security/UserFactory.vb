' Creates users behind IUser. The parameterless overload gives an unauthenticated user, and the
' userName overload gives one already marked authenticated with type "Custom".
Option Strict On
Option Explicit On

Namespace WIC.Security
    Public NotInheritable Class UserFactory
        Public Shared Function Create() As IUser
            Return New User()
        End Function

        Public Shared Function Create(ByVal userName As String) As IUser
            Return New User(userName, "Custom")
        End Function

        Public Shared Function CreateList() As System.Collections.IList
            Return New Users()
        End Function
    End Class
End Namespace
