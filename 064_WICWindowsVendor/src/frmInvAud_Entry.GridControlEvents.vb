' Handles grid events on an inventory audit entry form: the dgv grid fills a UPC description from
' mdicUPCs when a food name is picked, and the dgvFIs grid holds benefit numbers. Row validation
' on dgvFIs records any failure in mLastValidateFail and mLastValidateRow. CellEnter and the
' Delete handler read those flags, so the user is sent back to the failed row before working
' elsewhere. Deleting hides a row rather than removing it, so the duplicate check and GridIsEmpty
' skip hidden rows. A timer tick loads the dropdowns once after the form opens.
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Security
Imports WIC.Security

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "
    ' Support audit

#End Region

#Region " Control Events "

#Region " dgv Control Events "

    ''' <summary>
    ''' Only in by-UPC mode and only for the Food_Name column: the chosen name is looked up in
    ''' mdicUPCs, and its UpcDescription is copied into the same row.
    ''' </summary>
    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.CurrentCellDirtyStateChanged
        ' when the food name changes, show the matching UPC description

        Dim cboCol As System.Windows.Forms.DataGridViewColumn

        Dim strUPC As String

        Try
            cboCol = dgv.Columns(dgv.CurrentCell.ColumnIndex)

            'by UPC screen
            If dgv.IsCurrentCellDirty Then
                Select Case cboCol.Name
                    Case dgvCols.Food_Name
                        If mByUPC Then
                            ' Until the edit is committed, Value still holds the previous choice,
                            ' so committing here lets the lookup see the new selection.
                            dgv.CommitEdit(System.Windows.Forms.DataGridViewDataErrorContexts.Commit)
                            Dim row As System.Windows.Forms.DataGridViewRow = dgv.Rows(dgv.CurrentCell.RowIndex)

                            strUPC = CType(row.Cells(dgvCols.Food_Name).Value, String)
                            If (Not strUPC Is Nothing) AndAlso (Not IsDBNull(strUPC)) Then
                                ' A name with no matching key leaves UPC_Description unchanged.
                                If mdicUPCs.ContainsKey(strUPC) Then
                                    row.Cells(dgvCols.UPC_Description).Value = mdicUPCs(strUPC).UpcDescription
                                End If
                            End If
                        End If
                End Select
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        Try

            ' The timer switches itself off first, so LoadAllDropdowns runs once per enabling,
            ' even if it throws.
            mTimer.Enabled = False

            ' When the form loads, all dropdowns are loaded with all entities.
            LoadAllDropdowns()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region " dgvFIs control events "

    Private Sub dgvFIs_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvFIs.CellBeginEdit
        ' Editing is blocked in browse mode or when FirstAudit is set and mStage is past 0.
        If mFormMode = FormModeTypeEnum.BrowseMode Or (FirstAudit And mStage > 0) Then
            e.Cancel = True
        End If

        ' Only column 0, the benefit number, can be edited; this check applies in every mode.
        If e.ColumnIndex <> 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub dgvFIs_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFIs.CellContentClick
        Dim ans As String
        Dim row As DataGridViewRow

        Try
            If mFormMode = FormModeTypeEnum.BrowseMode Or (FirstAudit And mStage > 0) Then
                Exit Sub
            End If

            Select Case e.ColumnIndex
                Case dgvFIs.Columns.Item("Delete").Index
                    If e.RowIndex > -1 Then
                        ' When the benefit cell is still being edited, ending the edit and moving
                        ' focus away and back forces RowValidating to run. DoEvents lets pending
                        ' messages process, so mLastValidateFail reflects that validation before
                        ' it is read.
                        If dgvFIs.Rows(e.RowIndex).Cells(0).IsInEditMode Then
                            dgvFIs.EndEdit()

                            Application.DoEvents()

                            txtDeliveries.Focus()
                            dgvFIs.Focus()

                            ' if validation failed, then exit
                            ' this forces user to correct the validation error before deleting a row other than where the failure occured
                            If mLastValidateFail Then
                                Exit Sub
                            End If
                        End If
                    End If

                    ' don't allow the delete on the last row
                    If e.RowIndex = dgvFIs.Rows.Count - 1 Then
                        Exit Sub
                    End If

                    ans = "Are you sure you want to delete this Benefit Number?"
                    If (MsgBox(ans, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes) Then
                        row = dgvFIs.Rows(e.RowIndex)

                        Try
                            ' Hiding the row can move the current cell and raise RowValidating, so
                            ' the handler is detached around the change. The hidden row then
                            ' counts as deleted, and mChangesOccurred marks the form as changed.
                            RemoveHandler dgvFIs.RowValidating, AddressOf dgvFIs_RowValidating
                            If (row IsNot Nothing) Then
                                row.Visible = False
                            End If
                            AddHandler dgvFIs.RowValidating, AddressOf dgvFIs_RowValidating
                            mLastValidateFail = False
                            mChangesOccurred = True
                        Catch ex As Exception

                        End Try
                    End If
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs three checks in order: the entry is blank, it repeats a number in another visible row,
    ''' or the service agent does not recognise it. Each failure shows a message, stores the text in
    ''' mRedeemedError, records the row and cancels, which keeps focus on that row.
    ''' </summary>
    Private Sub dgvFIs_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvFIs.RowValidating
         Try
            Dim fi As FoodInstrument

            ' Reset first, so a row that now passes clears an earlier failure.
            mLastValidateFail = False

            ' The empty new-entry row is left unchecked, so leaving it raises no error.
            If dgvFIs.Rows(e.RowIndex).IsNewRow Then Exit Sub

            mDuplicateFI = False

            If dgvFIs.Rows(e.RowIndex).Cells(0).EditedFormattedValue.trim = "" Then
                MsgBox("An entry is required for the Benefit Number.", MsgBoxStyle.Exclamation, Me.Text)
                mRedeemedError = "An entry is required for the Benefit Number."
                mLastValidateFail = True
                mLastValidateRow = e.RowIndex

                e.Cancel = True

                Exit Sub
            Else
                ' check that FI does not match FIs in other rows 
                Dim currentRowIdx As Integer = e.RowIndex

                For row As Integer = 0 To (dgvFIs.Rows.Count - 1)
                    If (currentRowIdx <> row) Then
                        If dgvFIs.Rows(row).Visible Then
                            ' Other rows are compared by their stored Value, but the current row
                            ' by EditedFormattedValue, because its edit is not yet committed. For
                            ' example, if rows 0 and 2 hold "123" and row 1 is edited to "123",
                            ' the loop does not stop at the first match, so the message appears
                            ' once for each match.
                            If (dgvFIs.Rows(row).Cells(0).Value = dgvFIs.Rows(e.RowIndex).Cells(0).EditedFormattedValue) Then
                                MsgBox("The Benefit Number was repeated.", MsgBoxStyle.Exclamation, Me.Text)
                                mRedeemedError = "The Benefit Number was repeated."
                                mDuplicateFI = True
                                mLastValidateFail = True
                                mLastValidateRow = e.RowIndex
                                e.Cancel = True
                            End If
                        End If
                    End If
                Next row
            End If

            ' This lookup also runs after a duplicate was found; a Nothing result means the number
            ' is not valid.
            fi = Instance.FoodInstrumentServiceAgent.GetFoodInstrument(CStr(dgvFIs.Rows(e.RowIndex).Cells(0).EditedFormattedValue))

            If fi Is Nothing Then
                MsgBox("Benefit Number " & dgvFIs.Rows(e.RowIndex).Cells(0).EditedFormattedValue & " is not valid.", MsgBoxStyle.Exclamation, Me.Text)
                mRedeemedError = "Benefit Number " & dgvFIs.Rows(e.RowIndex).Cells(0).EditedFormattedValue & " is not valid."
                mLastValidateFail = True
                mLastValidateRow = e.RowIndex
                e.Cancel = True
                Exit Sub
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvFIs_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFIs.CellEnter
        Try
            If mFormMode = FormModeTypeEnum.BrowseMode Or (FirstAudit And mStage > 0) Then
                Exit Sub
            End If

            If mLastValidateFail Then
                ' ReturnToFailedRow is queued with BeginInvoke and not called here, because
                ' changing CurrentCell inside CellEnter is a reentrant call the grid rejects.
                If mLastValidateRow <> e.RowIndex Then
                    Me.BeginInvoke(New MethodInvoker(AddressOf ReturnToFailedRow))
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvFIs_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvFIs.DataError
        ' Only a message is shown; the event's ThrowException setting is left as the grid supplies
        ' it.
        MsgBox("Invalid Benefit Number.")
    End Sub

#End Region

#End Region

#Region " Helper methods "

    ''' <summary>
    ''' Moves the user back to the row that failed validation, in edit mode; run after CellEnter
    ''' has finished.
    ''' </summary>
    Private Sub ReturnToFailedRow()
        Try
            ' Puts the user back in column 0 of the failed row. BeginEdit(True) selects the
            ' existing text so it can be retyped.
            dgvFIs.CurrentCell = dgvFIs(0, mLastValidateRow)
            dgvFIs.BeginEdit(True)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for a grid with no rows, or when every visible row is blank according to
    ''' IsRowBlank. Hidden rows are ignored, so three rows with one hidden and filled and two
    ''' visible and blank give True.
    ''' </summary>
    Private Function GridIsEmpty(ByVal dgv As DataGridView) As Boolean
        If dgv.Rows.Count = 0 Then
            Return True
        End If

        For Each row As DataGridViewRow In dgv.Rows
            If row.Visible AndAlso Not IsRowBlank(row) Then
                Return False
            End If
        Next

        Return True
    End Function

#End Region

End Class
