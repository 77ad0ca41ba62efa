Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' How many times find occurs in text, e.g. ("A,B,C", ",") gives 2. An empty text or an
        ''' empty find gives 0.
        ''' </summary>
        Public Shared Function CountTotal(ByVal text As String, ByVal find As String) As Integer
            Return UBound(Split(text, find))
        End Function

    End Class

End Namespace
