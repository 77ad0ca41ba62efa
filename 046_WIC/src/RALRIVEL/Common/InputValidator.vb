' KeyPress handlers that drop a keystroke in a text box when the text it would produce does not
' convert to the required number type or falls outside a given range. Each handler rebuilds the
' text the box would hold from its current text, caret and selection plus the key. It then
' converts that text and sets e.Handled to True to drop the key. The Single handler forwards to
' the Double one. Senders that are not TextBoxBase controls are left alone.
Imports System.Windows.Forms


Namespace WIC.Common
Public Class InputValidator


	'-----------------------------------------------------------------------------------------------
	' This procedure checks for invalid key inputs during KeyPress Event and allows only
	' Double data type.
	'-----------------------------------------------------------------------------------------------
	Public Shared Sub ValidateDouble_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs, Optional ByVal pMinValue As Double = System.Double.MinValue, Optional ByVal pMaxValue As Double = System.Double.MaxValue)

		Dim lText As String
		Dim lSelectionLength As Integer
		Dim lSelectionStart As Integer

		Dim lTempText As String
		Dim lParam As Double

		Try
			If TypeOf sender Is TextBoxBase Then

				' Text and selection are read late-bound from the Object sender; the TypeOf test
				' above ensures these members exist.
				lText = sender.Text()
				lSelectionStart = sender.SelectionStart
				lSelectionLength = sender.SelectionLength

				lTempText = String.Empty
				If lText.Length > 0 Then
					' Backspace with a selection removes the selection; without one it removes the
					' character before the caret, and at position 0 it removes nothing. Example:
					' text 1234, caret 2, no selection gives 1 then 34, so 134.
					If e.KeyChar = vbBack Then
						If lSelectionLength > 0 Then
							lTempText = lText.Substring(0, lSelectionStart)
						ElseIf lSelectionStart > 0 Then
							lTempText = lText.Substring(0, lSelectionStart - 1)
						End If
					Else
						' A typed key replaces any selection: text 1234, selection start 1, length
						' 2, key 9 gives 1, then 9, then 4, so 194.
						lTempText = lText.Substring(0, lSelectionStart)
						lTempText = lTempText & e.KeyChar
					End If

					' Append the text after the caret or selection, so the range check sees the
					' whole value the box would hold.
					If (lSelectionStart + lSelectionLength) < lText.Length Then
						lTempText = lTempText & lText.Substring(lSelectionStart + lSelectionLength)
					End If
				Else
					' Empty box: backspace leaves nothing to check, so it is allowed through.
					If e.KeyChar <> vbBack Then
						lTempText = e.KeyChar
					End If
				End If

				If lTempText.Length > 0 Then
					' A lone decimal point is let through so a value such as .5 can be started.
					If lTempText = "." Then
					Else
						' Implicit string-to-Double conversion; text that does not parse, such as
						' one holding a letter, throws and the Catch drops the key.
						lParam = lTempText
						If (pMinValue <= lParam) AndAlso (lParam <= pMaxValue) Then
						Else
							' Out of range: dropping the key leaves the box text as it was.
							e.Handled = True
						End If
					End If
				End If
			End If
		Catch ex As Exception
			' Any failure while building or converting the text drops the key.
			e.Handled = True
		End Try

	End Sub

	'-----------------------------------------------------------------------------------------------
	' This procedure checks for invalid key inputs during KeyPress Event and allows only
	' Single data type.
	'-----------------------------------------------------------------------------------------------
	Public Shared Sub ValidateSingle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs, Optional ByVal pMinValue As Single = System.Single.MinValue, Optional ByVal pMaxValue As Single = System.Single.MaxValue)
		' Single bounds are passed as the Double of their shortest round-trip text, so a bound
		' typed exactly as written is accepted by the Double check.
		ValidateDouble_KeyPress(sender, e, CDbl(pMinValue.ToString("R")), CDbl(pMaxValue.ToString("R")))
	End Sub

	'-----------------------------------------------------------------------------------------------
	' This procedure checks for invalid key inputs during KeyPress Event and allows only
	' Integer data type.
	'-----------------------------------------------------------------------------------------------
	Public Shared Sub ValidateInteger_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs, Optional ByVal pMinValue As Integer = System.Int32.MinValue, Optional ByVal pMaxValue As Integer = System.Int32.MaxValue)

		Dim lText As String
		Dim lSelectionLength As Integer
		Dim lSelectionStart As Integer

		Dim lTempText As String
		Dim lParam As Integer

		Try
			If TypeOf sender Is TextBoxBase Then

				lText = sender.Text()
				lSelectionStart = sender.SelectionStart
				lSelectionLength = sender.SelectionLength

				lTempText = String.Empty
				If lText.Length > 0 Then
					If e.KeyChar = vbBack Then
						If lSelectionLength > 0 Then
							lTempText = lText.Substring(0, lSelectionStart)
						ElseIf lSelectionStart > 0 Then
							lTempText = lText.Substring(0, lSelectionStart - 1)
						End If
					Else
						lTempText = lText.Substring(0, lSelectionStart)
						lTempText = lTempText & e.KeyChar
					End If

					If (lSelectionStart + lSelectionLength) < lText.Length Then
						lTempText = lTempText & lText.Substring(lSelectionStart + lSelectionLength)
					End If
				Else
					If e.KeyChar <> vbBack Then
						lTempText = e.KeyChar
					End If
				End If

				' A decimal point is dropped wherever it is typed, so the text never holds a
				' fractional part.
				If e.KeyChar = "." Then
					e.Handled = True
				ElseIf lTempText.Length > 0 Then
					' Conversion that fails or exceeds the Int32 range throws and the key is
					' dropped. Example: pMaxValue 100, text 10, key 5 gives 105, which is above
					' the maximum and dropped.
					lParam = lTempText
					If (pMinValue <= lParam) AndAlso (lParam <= pMaxValue) Then
					Else
						e.Handled = True
					End If
				End If
			End If
		Catch ex As Exception
			e.Handled = True
		End Try

	End Sub

End Class
End Namespace
