Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' A telephone number for a notice or label: ten digits as "123-456-7890", seven as
        ''' "123-4567"; other text (already formatted, or empty) as it is, trimmed.
        ''' </summary>
        Public Shared Function FormatTelePhone(ByVal telephone As String) As String
            Return FormatPhone(("" & telephone).Trim)
        End Function

        ''' <summary>
        ''' True when the program runs in one of the read-only application modes (ReadOnly,
        ''' ReadOnlyClinic, ReadOnlyParticipantFolder ...): its windows show data but offer no
        ''' change.
        ''' </summary>
        Public Shared Function IsReadOnlyAppMode() As Boolean
            Return mApplicationMode.ToString().StartsWith("ReadOnly", StringComparison.OrdinalIgnoreCase)
        End Function

    End Class
End Namespace
