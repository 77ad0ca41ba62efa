' A check box on which unmodified arrow keys move focus rather than act on the box. Up or Left
' goes to the previous tab stop, and Down or Right to the next, through NavigableControlUtil. The
' preview handler moves focus and flags the key as input, and the KeyDown handler then marks that
' key handled and suppressed. Any exception in either handler is swallowed.
Imports System.Windows.Forms

Public Class NavigableCheckbox
	Inherits CheckBoxControl

	Private Sub NavigableCheckBox_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Up, Keys.Left
						NavigableControlUtil.MoveLeft(Me)
						e.IsInputKey = True
					Case Keys.Down, Keys.Right
						NavigableControlUtil.MoveRight(Me)
						e.IsInputKey = True
				End Select
			End If
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub

	Private Sub NavigableCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Up, Keys.Left
						e.Handled = True
						e.SuppressKeyPress = True
					Case Keys.Down, Keys.Right
						e.Handled = True
						e.SuppressKeyPress = True
				End Select
			End If
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub


End Class
