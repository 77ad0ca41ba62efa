Imports System.Windows.Forms

''' <summary>
''' Combo box on which only Left and Right move focus. Up and Down stay with the combo to change its
''' selection.
''' </summary>
Public Class NavigableComboBox
	Inherits ComboBoxControl

	Private Sub NavigableComboBox_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Left
						' Focus moves only when committing leaves SelectedIndex equal to the index
						' read before the commit. Otherwise the key only settles the selection.
						Dim iOldIndex As Integer = UnsafeNativeMethods.GetCurrentIndex(Me)
						UnsafeNativeMethods.CommitCurrentIndex(Me) ' This will ensure the combo Box won't change the value of the selected index while we are moving.
						If iOldIndex = MyBase.SelectedIndex Then
							NavigableControlUtil.MoveLeft(Me)
						End If
						e.IsInputKey = True
					Case Keys.Right
						Dim iOldIndex As Integer = UnsafeNativeMethods.GetCurrentIndex(Me)
						UnsafeNativeMethods.CommitCurrentIndex(Me) ' This will ensure the combo Box won't change the value of the selected index while we are moving.
						If iOldIndex = MyBase.SelectedIndex Then
							NavigableControlUtil.MoveRight(Me)
						End If
						e.IsInputKey = True
				End Select
			End If
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub

	''' <summary>
	''' Left and Right are suppressed so the combo itself never changes its selection on them.
	''' </summary>
	Private Sub NavigableComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Try
			If Not e.Alt AndAlso Not e.Shift AndAlso Not e.Control Then
				Select Case e.KeyCode
					Case Keys.Left
						e.Handled = True
						e.SuppressKeyPress = True
					Case Keys.Right
						e.Handled = True
						e.SuppressKeyPress = True
				End Select
			End If
		Catch ex As Exception
			' Swallow the exception.
		End Try
	End Sub


End Class
