' Lays out the visible child controls of a GroupBox as a grid. The controls go row by row in
' TabIndex order, with a fixed number of columns. SortVisibleControls supplies the order, and
' ArrangeAsTable sizes each column to its widest control and each row to its tallest. Leftover
' space inside the box is shared out as equal gaps around the columns and rows.
Namespace WIC.Common

	Public Module modControl

		Public Sub ArrangeAsTable(theControl As System.Windows.Forms.GroupBox, MaxColumns As Integer)
			' A MaxColumns of zero or less, or an empty box, leaves the controls untouched.
			If (MaxColumns > 0) AndAlso (theControl.Controls.Count > 0) Then
				Dim aSortedControls = SortVisibleControls(theControl)

				If (aSortedControls.Count = 0) Then
					Return
				ElseIf (aSortedControls.Count < MaxColumns) Then
					' With fewer visible controls than columns, the column count shrinks so no
					' empty columns take space.
					MaxColumns = aSortedControls.Count
				End If

				Dim ctrlIndex As Integer = 0
				Dim aRows As New System.Collections.Generic.List(Of System.Collections.Generic.List(Of Integer))
				Dim aCurrentRow As System.Collections.Generic.List(Of Integer) = Nothing

				Do
					' Controls fill rows in order: with 5 controls and 3 columns the rows are
					' [0,1,2] and [3,4], and the last row is padded to [3,4,-1].
					If ((ctrlIndex Mod MaxColumns) = 0) Then
						If (aCurrentRow IsNot Nothing) Then aRows.Add(aCurrentRow)
						aCurrentRow = New System.Collections.Generic.List(Of Integer)
					End If
					aCurrentRow.Add(ctrlIndex)
					ctrlIndex += 1
				Loop While (ctrlIndex < aSortedControls.Count)

				If (aCurrentRow IsNot Nothing) AndAlso (aCurrentRow.Count > 0) Then
					While (aCurrentRow.Count < MaxColumns)
						' -1 marks an empty cell, which the sizing and placing loops skip.
						aCurrentRow.Add(-1)
					End While
					aRows.Add(aCurrentRow)
				End If

				Dim tableWidth As Integer
				Dim tableHeight As Integer
				Dim aColumnWidths As New System.Collections.Generic.List(Of Integer)
				For index1 As Integer = 0 To MaxColumns - 1
					aColumnWidths.Add(0)
				Next

				Dim aRowHeights As New System.Collections.Generic.List(Of Integer)
				For index2 As Integer = 0 To aRows.Count - 1
					aRowHeights.Add(0)
				Next

				For index2 As Integer = 0 To aRows.Count - 1
					For index3 As Integer = 0 To MaxColumns - 1
						Dim nIndex As Integer = aRows(index2)(index3)
						If (0 <= nIndex) AndAlso (nIndex < aSortedControls.Count) Then
							Dim aCtrl As System.Windows.Forms.Control = aSortedControls.Item(nIndex)
							If (aCtrl.Width > aColumnWidths(index3)) Then aColumnWidths(index3) = aCtrl.Width
							If (aCtrl.Height > aRowHeights(index2)) Then aRowHeights(index2) = aCtrl.Height
						End If
					Next
				Next

				tableWidth = 0
				tableHeight = 0

				For index1 As Integer = 0 To aRowHeights.Count - 1
					' tableWidth accumulates the row heights and is compared with the inner height
					' below; tableHeight accumulates the column widths and is compared with the
					' inner width.
					tableWidth += aRowHeights(index1)
				Next

				For index1 As Integer = 0 To aColumnWidths.Count - 1
					tableHeight += aColumnWidths(index1)
				Next

				Dim aSize As System.Drawing.Size = theControl.Size
				Dim aMargin As New Padding(3)
				' The inner area leaves out a 3-pixel margin and the caption's font height at the
				' top.
				aSize.Height -= theControl.Font.Height + aMargin.Top + aMargin.Bottom + 1
				aSize.Width -= aMargin.Left + 1 + aMargin.Right + 1

				Dim yFreeSpace As Integer = 0
				Dim xFreeSpace As Integer = 0

				' The free space is split into one more gap than there are rows, giving a gap
				' above, between and below. For example, an inner height of 200 with rows
				' totalling 60 over 2 rows gives 140 \ 3 = 46. If the rows do not fit, the gap is
				' 0.
				If (tableWidth < aSize.Height) Then yFreeSpace = (aSize.Height - tableWidth) \ (aRows.Count + 1)
				If (tableHeight < aSize.Width) Then xFreeSpace = (aSize.Width - tableHeight) \ (MaxColumns + 1)

				Dim xPos As Integer = aMargin.Left + 1 + xFreeSpace
				Dim yPos As Integer = theControl.Font.Height + aMargin.Top + yFreeSpace
				For index1 As Integer = 0 To aRows.Count - 1
					xPos = aMargin.Left + 1 + xFreeSpace
					For index2 As Integer = 0 To MaxColumns - 1
						Dim nIndex As Integer = aRows(index1)(index2)
						If (0 <= nIndex) AndAlso (nIndex < aSortedControls.Count) Then
							Dim aCtrl As System.Windows.Forms.Control = aSortedControls.Item(nIndex)
							aCtrl.Left = xPos
							aCtrl.Top = yPos
							' The x position advances only past an occupied cell, which only
							' happens at the end of the padded last row.
							xPos += aColumnWidths(index2) + xFreeSpace
						End If
					Next
					yPos += aRowHeights(index1) + yFreeSpace
				Next

			End If

		End Sub

		Private Function SortVisibleControls(theControl As System.Windows.Forms.GroupBox) As System.Collections.Generic.List(Of System.Windows.Forms.Control)

			Using dsControls As New DataTable

				' A DataTable is used only to sort; ControlIndex breaks ties between equal
				' TabIndex values, which keeps the order fixed.
				dsControls.Columns.Add("TabIndex", GetType(Integer))
				dsControls.Columns.Add("ControlIndex", GetType(Integer))

				For index As Integer = 0 To theControl.Controls.Count - 1
					Dim aCtrl As Windows.Forms.Control = theControl.Controls(index)
					If aCtrl.Visible Then
						Dim aRow As DataRow = dsControls.NewRow
						aRow.Item("TabIndex") = aCtrl.TabIndex
						aRow.Item("ControlIndex") = index
						dsControls.Rows.Add(aRow)
					End If
				Next

				dsControls.AcceptChanges()
				Dim RowsOrderedByTabIndex As DataRow() = dsControls.Select(Nothing, "TabIndex ASC, ControlIndex ASC")
				Dim SortedControls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
				For index As Integer = 0 To RowsOrderedByTabIndex.Count - 1
					' Column 1 is ControlIndex, so this maps each sorted row back to its control.
					SortedControls.Add(theControl.Controls.Item(RowsOrderedByTabIndex(index).Item(1)))
				Next

				Return SortedControls

			End Using

		End Function

	End Module

End Namespace
