Namespace WIC.Common

	''' <summary>
	''' Provides word wrap capability that does not cut words at line break.
	''' </summary>
	Public MustInherit Class WordWrapper

		''' <summary>
		''' columnData must not be Nothing, and columnLength must be greater than zero.
		''' Whitespace-only input gives an empty list.
		''' </summary>
		Public Shared Function GetLines(ByVal columnData As String, ByVal columnLength As Integer) As ArrayList

			Dim data As String
			Dim result As String
			Dim lines As New ArrayList

			result = columnData

			Do Until result.Trim.Length = 0
				data = GetOneLine(result, columnLength)

				' a single word but longer than the max length
				' chop it down
				If data.Length > columnLength Then
					If data.LastIndexOf(" ") > -1 Then
						data = data.Substring(0, data.LastIndexOf(" "))
					Else
						' A single word longer than the line has no space to cut at, so it is
						' split at columnLength.
						data = data.Substring(0, columnLength)
					End If
				End If

				result = result.Substring(ConsumedLength(result, data)).Trim
				lines.Add(data)
			Loop

			Return lines

		End Function

		Private Shared Function ConsumedLength(ByVal source As String, ByVal line As String) As Integer

			Dim pos As Integer = 0

			' A space in the line may stand for a run of whitespace in the source.
			For Each c As Char In line
				If c = " "c Then
					Do While pos < source.Length AndAlso Char.IsWhiteSpace(source.Chars(pos))
						pos += 1
					Loop
				Else
					pos += 1
				End If
			Next

			Return pos

		End Function

		Private Shared Function GetOneLine(ByVal value As String, ByVal length As Integer) As String

			Dim nextLine As String = String.Empty
			Dim nextWord As String = String.Empty

			' A value shorter than length is returned whole.
			If value.Length >= length Then
				Do While nextLine.Length < length
					nextWord = GetNextWord(value)
					If nextLine.Length = 0 Then
						nextLine &= nextWord
					Else
						nextLine &= " " & nextWord
					End If
					value = value.Substring(nextWord.Length).Trim
				Loop
			Else
				nextLine = value
			End If

			Return nextLine

		End Function

		Private Shared Function GetNextWord(ByVal value As String) As String

			Dim nextSpace As Integer
			Dim result As String

			nextSpace = value.IndexOf(" ")
			' The check is > 0 rather than >= 0, so a value that starts with a space is returned
			' whole as one word.
			If nextSpace > 0 Then
				result = value.Substring(0, nextSpace)
			Else
				result = value
			End If

			Return result

		End Function

	End Class
End Namespace
