' Carries a login outcome: its category, user-facing message, and any caught exception.
Namespace Security

    Public Class LoginResult

        Public Message As String
        Public ResultType As LoginResultType
        Public Exception As System.Exception

    End Class

End Namespace
