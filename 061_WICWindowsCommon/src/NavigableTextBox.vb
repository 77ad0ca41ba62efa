' A text box whose plain Left and Right keys move focus when the caret is already at the start or
' the end of the text with nothing selected. The preview override moves focus through
' NavigableControlUtil and skips the base. The KeyDown override handles and suppresses the key
' under the same test, and any other key goes to the base unchanged. Exceptions are swallowed.
Imports System.Windows.Forms

Public Class NavigableTextBox
	Inherits TextBoxControl

	Protected Overrides Sub OnPreviewKeyDown(ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Left
						If Me.SelectionStart = 0 AndAlso Me.SelectionLength = 0 Then
							NavigableControlUtil.MoveLeft(Me)
							e.IsInputKey = True
							Return
						End If
					Case Keys.Right
						' With the text "abc", Right moves focus only when SelectionStart is 3 and
						' SelectionLength is 0.
						If Me.SelectionStart = Me.TextLength AndAlso Me.SelectionLength = 0 Then
							NavigableControlUtil.MoveRight(Me)
							e.IsInputKey = True
							Return
						End If
					Case Else
						' Pass the key onto the textbox.
				End Select
			End If

			MyBase.OnPreviewKeyDown(e)
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub

	Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Left
						If Me.SelectionStart = 0 AndAlso Me.SelectionLength = 0 Then
							e.Handled = True
							e.SuppressKeyPress = True
						End If
					Case Keys.Right
						If Me.SelectionStart = Me.TextLength AndAlso Me.SelectionLength = 0 Then
							e.Handled = True
							e.SuppressKeyPress = True
						End If
					Case Else
						' Pass the key onto the textbox.
				End Select
			End If

			MyBase.OnKeyDown(e)
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub

End Class
