Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Key filter for bank and supplier names: True for a letter, a digit, a space, '&amp;', an
        ''' apostrophe, parentheses, a comma, a hyphen, a period, a slash or backspace.
        ''' </summary>
        Public Shared Function IsBankNameCharacter(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 32, 38, 39, 40, 41, 44 To 57, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

    End Class

End Namespace
