Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Key filter for codes, names and addresses: True for a letter, a digit, a space or
        ''' backspace. A text box's KeyPress sets Handled to the opposite to drop other keys.
        ''' </summary>
        Public Shared Function IsAlphanumeric(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 32, 48 To 57, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Key filter for quantities: True for a digit or backspace.
        ''' </summary>
        Public Shared Function IsNumericCharacter(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 48 To 57
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Key filter for addresses, titles and dates: True for backspace, space, '#', '&amp;',
        ''' apostrophe, comma through '9' (comma, hyphen, period, slash and digits) and ASCII
        ''' letters.
        ''' </summary>
        Public Shared Function IsSpecialChar(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 32, 35, 38, 39, 44 To 57, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Key filter for location names: the keys IsSpecialChar accepts.
        ''' </summary>
        Public Shared Function IsAlphaAndSpecialChar(ByVal keyAscii As Integer) As Boolean
            Return IsSpecialChar(keyAscii)
        End Function

        ''' <summary>
        ''' Key filter for person and place names: True for a letter, a space, an apostrophe, a
        ''' hyphen, a period or backspace.
        ''' </summary>
        Public Shared Function IsNameValid(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 32, 39, 45, 46, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

    End Class

End Namespace
