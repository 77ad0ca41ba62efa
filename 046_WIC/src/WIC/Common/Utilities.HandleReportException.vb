Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Tells the user why a report could not be made, the way HandleStartupException does
        ''' for a program that could not start: the broken rules of a BusinessObjectException,
        ''' else the exception's message, under the caption "Report". The error is also logged.
        ''' </summary>
        Public Shared Sub HandleReportException(ByVal ex As Exception)
            HandleStartupException(ex, "Report")
        End Sub

    End Class
End Namespace
