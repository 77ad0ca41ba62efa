' Declares the location kinds and the numeric login outcomes used by the security code, with no
' behaviour of their own.
Namespace Security
    Public Enum LocationTypeEnum
        ltStateOffice
        ltAgency
        ltClinic
    End Enum

    Public Enum LoginResultType
        Success = 0
        InactiveUserID = 1
        InvalidPassword = 2
        WebAccessDenied = 3
        WebAccessUnavailable = 4
        WebSiteProblem = 5
        WebSiteUnavailable = 6
        InvalidUserID = 7
        SQLAccessDenied = 8
        ''' <summary>
        ''' These three aliases reuse the values 2, 8 and 6, so they compare equal to the earlier
        ''' members they name.
        ''' </summary>
        InvalidUserNameOrPassword = InvalidPassword
        ServerError = SQLAccessDenied
        TimeoutException = WebSiteUnavailable
    End Enum
End Namespace
