Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' True for a letter A to Z or a to z; every other character code is False.
        ''' </summary>
        Public Shared Function IsAlphaOnly(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' True for a character a food item name may hold: backspace, a letter, a digit, a space
        ''' or one of - . , / % &amp; ' ( ) # + :
        ''' </summary>
        Public Shared Function IsFoodItemNameValid(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 32, 48 To 57, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return "-.,/%&'()#+:".IndexOf(ChrW(keyAscii)) >= 0
            End Select
        End Function

        ''' <summary>
        ''' The text trimmed, with every run of spaces inside it made one space: "  Kid   Care " gives
        ''' "Kid Care". Nothing gives an empty string.
        ''' </summary>
        Public Shared Function RemoveExtraSpaces(ByVal value As String) As String
            If value Is Nothing Then Return String.Empty
            Return System.Text.RegularExpressions.Regex.Replace(value.Trim(), " {2,}", " ")
        End Function

        ''' <summary>
        ''' A pattern that takes up to maxLength letters, in the form of GetIntegerPattern.
        ''' </summary>
        Public Shared Function GetAlphabeticPattern(ByVal maxLength As Integer) As String
            Return "^([a-zA-Z]{0," & maxLength.ToString() & "})$"
        End Function

        ''' <summary>
        ''' A UPC left-padded with zeros to the 17 characters of the UPC field; a longer code is
        ''' returned as it is and Nothing gives Nothing.
        ''' </summary>
        Public Shared Function LPadUPC(ByVal upc As String) As String
            If upc Is Nothing Then Return Nothing
            Return upc.Trim().PadLeft(17, "0"c)
        End Function

        ''' <summary>
        ''' The code with its modulo-10 check digit appended (weights 3 and 1 from the rightmost
        ''' digit): "12345" gives "123457".
        ''' </summary>
        Public Shared Function AddCheckDigit(ByVal code As String) As String
            Dim digits As String = code.Trim()
            Return digits & ComputeCheckDigit(digits).ToString()
        End Function

        ''' <summary>
        ''' Checks the last digit of a code against the modulo-10 check digit of the digits before
        ''' it: an empty string when it matches, else the check digit the code should end with.
        ''' </summary>
        Public Shared Function GetCheckDigit(ByVal code As String) As String
            Dim digits As String = code.Trim()
            If digits.Length < 2 Then Return "0"
            Dim expected As Integer = ComputeCheckDigit(digits.Substring(0, digits.Length - 1))
            If digits.Substring(digits.Length - 1) = expected.ToString() Then Return String.Empty
            Return expected.ToString()
        End Function

        ''' <summary>
        ''' Modulo-10 check digit of a string of digits: from the rightmost digit the weights are 3,
        ''' 1, 3, 1 ..., and the check digit brings the weighted sum up to a multiple of ten. A
        ''' character that is not a digit throws.
        ''' </summary>
        Private Shared Function ComputeCheckDigit(ByVal digits As String) As Integer
            Dim sum As Integer = 0
            Dim weight As Integer = 3
            For i As Integer = digits.Length - 1 To 0 Step -1
                If Not Char.IsDigit(digits(i)) Then
                    Throw New ArgumentException("The code may hold digits only.", "code")
                End If
                sum += (AscW(digits(i)) - 48) * weight
                weight = If(weight = 3, 1, 3)
            Next
            Return (10 - (sum Mod 10)) Mod 10
        End Function

    End Class

End Namespace
