' Restricts what can be typed into the Price, Shelf and Storage cells of dgv and tracks whether
' the user changed any grid data. When a cell's text editor appears, dgv_EditingControlShowing
' stores that column's allowed characters and maximum length in NumbersAllowed and AllowedLength.
' The KeyPress and TextChanged handlers it attaches then read those values. It also saves the
' cell's starting text in mCurrentCellValue, which the LostFocus and SelectedIndexChanged handlers
' compare against before setting mChangesOccurred. Adding or deleting rows in dgv or dgvFIs sets
' the same flag.
#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms

#End Region

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Attributes "

#End Region

#Region " Text box private events to control text "

    ''' <summary>
    ''' Removes every character not in NumbersAllowed, then truncates to AllowedLength; with digits
    ''' only and length 4, "12a345" becomes "12345" and then "1234". Unlike txDgv_TextChanged, it
    ''' does not restore the caret or insert a decimal point.
    ''' </summary>
    Private Sub tx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Char1 As String
        Dim Str1 As String
        Dim p1, p2, p3 As Integer

        Str1 = sender.Text
        p1 = sender.SelectionStart
        Char1 = "1234567890"

        'This loop will remove any character that is not a number from the string
        For p3 = 0 To sender.Text.Length - 1
            Dim Ch1 As String = sender.Text.Substring(p3, 1)

            If NumbersAllowed.Contains(Ch1) = False Then
                ' Replace drops every occurrence of the character at once, so later duplicates met
                ' by the loop find nothing left to remove.
                Str1 = Str1.Replace(Ch1, String.Empty)
                p2 = 1
            End If
        Next

        'This last part will finally restrict and crop our length to a maximum.
        If Str1.Length > AllowedLength Then Str1 = Str1.Substring(0, AllowedLength)
        sender.Text = Str1

    End Sub

    Private Sub txDgv_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a differing text raises the flag, and nothing here clears it again.
        If sender.Text.Equals(mCurrentCellValue) = False Then mChangesOccurred = True
    End Sub

#End Region

    Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv.EditingControlShowing
        Dim txDgv As System.Windows.Forms.TextBox
        Dim cbDgv As System.Windows.Forms.ComboBox
        Dim ColumnNum As Integer

        If TypeOf e.Control Is System.Windows.Forms.TextBox Then
            'this block of code should detect integer columns and set up accordingly
            ColumnNum = dgv.CurrentCell.ColumnIndex

            'Set the variables that constrain which characters can be typed in the cell.
            If ColumnNum = dgv.Columns.Item(dgvCols.Price).Index Then
                NumbersAllowed = ".1234567890"
                AllowedLength = 5
            ElseIf ColumnNum = dgv.Columns.Item(dgvCols.Shelf).Index Then
                NumbersAllowed = "1234567890"
                AllowedLength = 4
            ElseIf ColumnNum = dgv.Columns.Item(dgvCols.Storage).Index Then
                NumbersAllowed = "1234567890"
                AllowedLength = 6
            End If

            txDgv = CType(e.Control, System.Windows.Forms.TextBox)

            If txDgv IsNot Nothing Then
                ' The grid reuses its editing control between cells, so each handler is removed
                ' before it is added, keeping one subscription instead of one per past edit.
                RemoveHandler txDgv.KeyPress, AddressOf txDgv_KeyPress
                AddHandler txDgv.KeyPress, AddressOf txDgv_KeyPress
                RemoveHandler txDgv.TextChanged, AddressOf txDgv_TextChanged
                AddHandler txDgv.TextChanged, AddressOf txDgv_TextChanged


                ' Saves the cell's text before editing; an empty cell is stored as an empty string
                ' so the later Equals comparison has a value.
                If Not dgv.CurrentCell.Value Is Nothing Then mCurrentCellValue = dgv.CurrentCell.Value.ToString Else mCurrentCellValue = String.Empty

                RemoveHandler txDgv.LostFocus, AddressOf txDgv_LostFocus
                AddHandler txDgv.LostFocus, AddressOf txDgv_LostFocus
            End If
        ElseIf TypeOf e.Control Is System.Windows.Forms.ComboBox Then
            cbDgv = CType(e.Control, System.Windows.Forms.ComboBox)

            If cbDgv IsNot Nothing Then
                ' Unlike the text box branch, an empty cell leaves mCurrentCellValue as the
                ' previous edit left it.
                If Not dgv.CurrentCell.Value Is Nothing Then mCurrentCellValue = dgv.CurrentCell.Value.ToString

                RemoveHandler cbDgv.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
                AddHandler cbDgv.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
            End If
        End If

        ' This handler is also wired by Handles; the remove-then-add pair leaves a single
        ' subscription rather than adding one on each call.
        RemoveHandler dgv.EditingControlShowing, AddressOf dgv_EditingControlShowing
        AddHandler dgv.EditingControlShowing, AddressOf dgv_EditingControlShowing
    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.Text.Equals(mCurrentCellValue) = False Then mChangesOccurred = True
    End Sub

    ''' <summary>
    ''' Re-reads the current column on every keystroke because one text box serves every column. The
    ''' bounds passed match the lengths set above: 999.99 for Price, 9999 for Shelf and 999999 for
    ''' Storage.
    ''' </summary>
    Private Sub txDgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'this block of code should detect integer columns and set up accordingly
        Dim Col As Integer = dgv.CurrentCell.ColumnIndex

        If Col = dgv.Columns.Item(dgvCols.Price).Index Then
            WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, 0, 999.99)
        ElseIf Col = dgv.Columns.Item(dgvCols.Shelf).Index Then
            ' The decimal point is marked handled before validation, so Shelf and Storage take
            ' whole numbers only.
            If e.KeyChar = "." Then e.Handled = True
            WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, 0, 9999.0)
        ElseIf Col = dgv.Columns.Item(dgvCols.Storage).Index Then
            If e.KeyChar = "." Then e.Handled = True
            WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, 0, 999999.0)
        End If
    End Sub


    ''' <summary>
    ''' Cleans the text after each change. It strips disallowed characters, places the Price decimal
    ''' point, and puts the caret back, because assigning Text moves it.
    ''' </summary>
    Private Sub txDgv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Str1 As String
        Dim p1, p3, SelEndCount As Integer

        Str1 = sender.Text
        p1 = sender.SelectionStart

        'This loop will remove any character that is not a number from the string
        For p3 = 0 To sender.Text.Length - 1
            Dim Ch1 As String = sender.Text.Substring(p3, 1)

            If NumbersAllowed.Contains(Ch1) = False Then
                Str1 = Str1.Replace(Ch1, String.Empty)
                ' Records that at least one character was removed, so the caret is moved back one
                ' place below.
                SelEndCount = 1
            End If
        Next

        'This last part will finally restrict and crop our length to a maximum.

        If Str1.Length > AllowedLength Then
            If InStr(NumbersAllowed, ".") > 0 Then
                ' For Price, "1234.5" (6 characters, over 5) loses its point to become "12345" and
                ' is rebuilt as "123.45"; the digits are moved, not cropped.
                If Str1.Length > 3 Then
                    Str1 = Str1.Replace(".", "")
                    Str1 = Str1.Substring(0, 3) + "." + Str1.Substring(3)
                Else
                    Str1 = Str1.Substring(0, AllowedLength)
                End If
            Else
                Str1 = Str1.Substring(0, AllowedLength)
            End If
        End If

        'If decimal point is allowed then after 3 digits, add the decimal point.
        If InStr(NumbersAllowed, ".") > 0 Then
            ' A fourth digit typed with no point, as in "1234", becomes "123.4", so Price keeps at
            ' most three whole digits.
            If InStr(Str1, ".") <= 0 Then
                If Str1.Length > 3 Then
                    Str1 = Str1.Substring(0, 3) + "." + Str1.Substring(3)
                End If
            End If
        End If

        sender.Text = Str1

        ' If "12a" was typed with the caret at 3, the text becomes "12" and the caret goes to 2.
        ' When nothing was removed, SelEndCount is 0 and the caret returns to its old place. A
        ' caret at 0 is not moved.
        If p1 > 0 Then
            'This next line will move the cursor back to the deleted character if we remove chars, else it will
            'just move the cursor one position.
            sender.Select(p1 - SelEndCount, 0)
        End If
    End Sub

    ''' <summary>
    ''' Adding or deleting a row counts as a change by itself, with no comparison against saved
    ''' text.
    ''' </summary>
    Private Sub dgv_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgv.UserAddedRow
        mChangesOccurred = True
    End Sub

    Private Sub dgv_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgv.UserDeletedRow
        mChangesOccurred = True
    End Sub

    Private Sub dgvFIs_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvFIs.UserAddedRow
        mChangesOccurred = True
    End Sub

    Private Sub dgvFIs_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvFIs.UserDeletedRow
        mChangesOccurred = True
    End Sub

    ''' <summary>
    ''' Column keys for dgv.Columns.Item; Price, Shelf and Storage select the input rules used
    ''' above.
    ''' </summary>
    Private Class dgvCols
        Public Shared Food_Name As String = "Food_Name"
        Public Shared UPC_Description As String = "_Description"
        Public Shared Price As String = "Price"
        Public Shared Shelf As String = "Shelf"
        Public Shared Storage As String = "Storage"
        Public Shared Total As String = "Total"
        Public Shared ID As String = "_ID"
        Public Shared InvAuditID As String = "_InvAuditID"
        Public Shared Delete As String = "<BUTTON>_Delete"
    End Class

End Class
