Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' A number for a text box where zero is shown blank: 0 gives "", 15 gives "15".
        ''' </summary>
        Public Shared Function ConvertZeroToEmptyString(ByVal value As Integer) As String
            If value = 0 Then Return String.Empty
            Return CStr(value)
        End Function

        ''' <summary>
        ''' The number in a text box where blank means zero: "" or spaces give 0, "15" gives 15.
        ''' </summary>
        Public Shared Function ConvertEmptyStringToZero(ByVal text As String) As Integer
            If text Is Nothing OrElse text.Trim.Length = 0 Then Return 0
            Return CInt(text.Trim)
        End Function

    End Class

End Namespace
