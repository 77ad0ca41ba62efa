Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' A quantity in the implied-decimal form the EBT processor takes, by its picture: in "999v99" the
        ''' digits after the v are decimals and the nines give the width, so 2.5 is "00250" and 123.45 is
        ''' "12345". ConvertPackedDecimalToDouble reads it back.
        ''' </summary>
        Public Shared Function ConvertDoubleToPackedDecimal(ByVal value As Double, ByVal picture As String) As String
            Dim upperPicture As String = picture.ToUpper
            Dim decimals As Integer = 0
            Dim v As Integer = upperPicture.IndexOf("V"c)
            If v >= 0 Then decimals = upperPicture.Length - v - 1
            Dim width As Integer = upperPicture.Replace("V", "").Length
            Dim scaled As Long = CLng(Math.Round(CDec(value) * CDec(10 ^ decimals)))
            Return scaled.ToString(New String("0"c, width), Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Key filter for ids (state WIC id, household id): True for an ASCII letter or digit, or
        ''' backspace.
        ''' </summary>
        Public Shared Function IsAlphanumericId(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 48 To 57, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

    End Class

End Namespace
