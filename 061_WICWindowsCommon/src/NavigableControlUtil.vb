' Moves focus from a control to the previous or next tab stop on its form by sending Shift+Tab or
' Tab. It then places the selection or caret in the newly active control at the edge the user came
' in from. Both methods do nothing when the control is not on a form, or when the send leaves the
' same control active.
Imports System.Windows.Forms

Public Class NavigableControlUtil
	Public Shared Sub MoveLeft(ByVal oCurrentControl As Control)
		Dim myForm As Form = oCurrentControl.FindForm()
		If myForm Is Nothing Then
			Return
		End If
		' SendWait blocks until the keystroke is processed, so ActiveControl below already
		' reflects the move.
		SendKeys.SendWait("+{TAB}")
		Dim myControl As Control = myForm.ActiveControl
		If myControl Is oCurrentControl Then
			Return
		End If
		' Entering backwards lands on the last grid cell, the last list item or the end of the
		' text. A disabled list or text box, or an empty list, is left as it is.
		If TypeOf myControl Is EditableDataGridView Then
			Dim myDataGridView As EditableDataGridView = CType(myControl, EditableDataGridView)
			myDataGridView.Focus()
			myDataGridView.MoveToLastCell()
		ElseIf TypeOf myControl Is ListBox AndAlso myControl.Enabled Then
			Dim myListBox As ListBox = CType(myControl, ListBox)
			If myListBox.Items.Count > 0 AndAlso myListBox.CanSelect Then
				myListBox.SelectedIndex = myListBox.Items.Count - 1
			End If
		ElseIf TypeOf myControl Is TextBox AndAlso myControl.Enabled Then
			Dim myTextBox As TextBox = CType(myControl, TextBox)
			myTextBox.SelectionStart = myTextBox.TextLength
			myTextBox.SelectionLength = 0
		End If
	End Sub

	Public Shared Sub MoveRight(ByVal oCurrentControl As Control)
		Dim myForm As Form = oCurrentControl.FindForm()
		If myForm Is Nothing Then
			Return
		End If
		SendKeys.SendWait("{TAB}")
		Dim myControl As Control = myForm.ActiveControl
		If myControl Is oCurrentControl Then
			Return
		End If
		' Entering forwards mirrors MoveLeft: the first cell, item 0, or the caret at position 0.
		If TypeOf myControl Is EditableDataGridView Then
			Dim myDataGridView As EditableDataGridView = CType(myControl, EditableDataGridView)
			myDataGridView.Focus()
			myDataGridView.MoveToFirstCell()
		ElseIf TypeOf myControl Is ListBox AndAlso myControl.Enabled Then
			Dim myListBox As ListBox = CType(myControl, ListBox)
			If myListBox.Items.Count > 0 AndAlso myListBox.CanSelect Then
				myListBox.SelectedIndex = 0
			End If
		ElseIf TypeOf myControl Is TextBox AndAlso myControl.Enabled Then
			Dim myTextBox As TextBox = CType(myControl, TextBox)
			myTextBox.SelectionStart = 0
			myTextBox.SelectionLength = 0
		End If
	End Sub
End Class
