' A multi-month calendar view that cancels every month popup and sends plain Enter and Escape to
' the hosting form's accept and cancel buttons. After an arrow key moves the selection, it raises
' Click. When the control becomes visible it copies the form's AcceptButton and CancelButton into
' its own fields, so OnKeyDown can click them only after the control has been shown on a form that
' has them. Each override catches exceptions and raises ExceptionOccured instead of letting them
' escape.
Imports System.Windows.Forms
Public Class MultipleMonthCalendarControl
	Inherits Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti

	Public Event ExceptionOccured(ByVal sender As Object, ByVal ex As Exception)

	Private mAcceptButton As Button
	Private mCancelButton As Button

	Protected Overrides Sub OnBeforeDisplayMonthPopup(ByVal e As Infragistics.Win.UltraWinSchedule.BeforeDisplayMonthPopupEventArgs)
		Try
			' The flag is set before the base call, so the popup event is always cancelled.
			e.Cancel = True
			MyBase.OnBeforeDisplayMonthPopup(e)
		Catch ex As Exception
			OnExceptionOccured(ex)
		End Try
	End Sub

	Protected Overridable Sub OnExceptionOccured(ByVal ex As Exception)
		RaiseEvent ExceptionOccured(Me, ex)
	End Sub

	Protected Overrides Sub OnPreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
		Try
			' Marking these unmodified keys as input keys sends them on to OnKeyDown instead of
			' letting the form use them for dialog navigation.
			If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
				Select Case e.KeyCode
					Case Keys.Return
						e.IsInputKey = True
					Case Keys.Escape
						e.IsInputKey = True
					Case Keys.Up, Keys.Left, Keys.Right, Keys.Down
						e.IsInputKey = True
				End Select
			End If

			MyBase.OnPreviewKeyDown(e)
		Catch ex As Exception
			OnExceptionOccured(ex)
		End Try
	End Sub

	Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
		Try
			If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
				Select Case e.KeyCode
					Case Keys.Return
						' With no accept button captured, Return is neither handled nor passed to
						' the base, so it has no effect.
						If AcceptButton IsNot Nothing Then
							e.Handled = True
							e.SuppressKeyPress = True
							MyBase.OnKeyDown(e)
							AcceptButton.PerformClick()
						End If
					Case Keys.Escape
						If CancelButton IsNot Nothing Then
							e.Handled = True
							e.SuppressKeyPress = True
							MyBase.OnKeyDown(e)
							CancelButton.PerformClick()
						End If
					Case Keys.Up, Keys.Left, Keys.Right, Keys.Down
						MyBase.OnKeyDown(e)
						' Click is raised after the base has moved the selection, so click
						' handlers see keyboard navigation the same way as a mouse click.
						MyBase.OnClick(EventArgs.Empty)
					Case Else
						MyBase.OnKeyDown(e)
				End Select
			Else
				MyBase.OnKeyDown(e)
			End If
		Catch ex As Exception
			OnExceptionOccured(ex)
		End Try
	End Sub

	Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
		Try
			If Me.Visible Then
				Dim myFrm As Form = Me.FindForm()
				' The field is filled only while it is still empty, so the first form seen wins.
				' CType throws if the form's button is not a Button, and the catch reports it.
				If myFrm IsNot Nothing AndAlso myFrm.AcceptButton IsNot Nothing AndAlso Me.AcceptButton Is Nothing Then
					mAcceptButton = CType(myFrm.AcceptButton, Button)
				End If
				If myFrm IsNot Nothing AndAlso myFrm.CancelButton IsNot Nothing AndAlso Me.CancelButton Is Nothing Then
					mCancelButton = CType(myFrm.CancelButton, Button)
				End If
			End If

			MyBase.OnVisibleChanged(e)
		Catch ex As Exception
			OnExceptionOccured(ex)
		End Try
	End Sub

	Protected Overridable ReadOnly Property AcceptButton() As Button
		Get
			Return mAcceptButton
		End Get
	End Property

	Protected Overridable ReadOnly Property CancelButton() As Button
		Get
			Return mCancelButton
		End Get
	End Property

End Class
