' Edits the adjunctive income eligibility options: four fixed standard options, each shown as an
' active check box, an individual-only check box and a name text box, plus a grid of additional
' options that users can add, rename, toggle and delete. Initialize loads the options, and the IDs
' already referenced by income contacts, from the participant service. It fills the controls and
' the grid, and only then attaches the change handlers and sets mLoaded. Each edit is written
' straight into the business object's DataSet through UpdateStandardEligibilityOption or
' UpdateRow, after the name, duplicate and 25-active-option checks. OK sends only rows that really
' changed back to the service; Cancel and Escape close without saving.
Imports System.ComponentModel
Imports System.IO
Imports System.Data
Imports System.DBNull
Imports System.Text.Encoding
Imports System.Xml
Imports System.Security.Principal
Imports WIC.Participant
Imports WIC.Participant.AdjunctiveEligibility
Imports WIC.Participant.dsAdjunctiveEligibility
Imports WIC.Common.ResourceManager
Imports WIC.Common.HelpIntegration
Imports WIC.Common.ExceptionHandler
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Windows.Common
''' <summary>
''' Holds all state for one editing session. The business object mAdjunctiveEligibility owns the
''' DataSet that both the standard controls and the grid write into, and the flag fields below
''' coordinate the grid's sequence of events.
''' </summary>
Public Class frmAdjunctiveEligibility
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "Private Variables"
    ''' <summary>
    ''' Assigned to Text in Initialize; exception dialogs raised after that use Me.Text as their
    ''' caption.
    ''' </summary>
    Private Const FormTitle As String = "Adjunctive Income Eligibility Maintenance"
    ''' <summary>
    ''' Supplies the form icon in Initialize.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Business object wrapping the typed DataSet. The standard and additional views, row updates,
    ''' deletes and the save payload all come from its DataSet, which SaveChanges replaces with the
    ''' service's reply.
    ''' </summary>
    Private mAdjunctiveEligibility As WIC.Participant.AdjunctiveEligibility
    ''' <summary>
    ''' Holds the contact rows read once at load; only their ADJUNCTIVEID values are used, copied
    ''' into mAssignedEligibilitiesList.
    ''' </summary>
    Private mAdjEligibilityContact As WIC.Participant.AdjunctiveEligibilityContact
    ''' <summary>
    ''' IDs of options already referenced by contacts. Such options keep an editable Active flag,
    ''' but their name, individual-only flag and delete button are locked. The list may hold the
    ''' same ID more than once, which Contains tolerates.
    ''' </summary>
    Private mAssignedEligibilitiesList As New ArrayList
    ''' <summary>
    ''' Audit column names, filled in Initialize and handed to the confirmation dialog as columns to
    ''' ignore.
    ''' </summary>
    Private mIgnoreColsList As New ArrayList
    ''' <summary>
    ''' Set when the user adds a grid row and cleared by UpdateRow once that row has been written to
    ''' the DataSet; CellEnter reads it when deciding whether Delete is enabled.
    ''' </summary>
    Private mNewRow As Boolean = False
    ''' <summary>
    ''' Stays False until Initialize has bound everything, so grid handlers that check it ignore
    ''' events raised during binding.
    ''' </summary>
    Private mLoaded As Boolean = False
    ''' <summary>
    ''' Set True by SaveChanges only after the service call returns without error.
    ''' </summary>
    Private mDataSaved As Boolean = False
    ''' <summary>
    ''' Set by Cancel before Dispose, so Validating events fired while the form tears down do not
    ''' run UpdateStandardEligibilityOption.
    ''' </summary>
    Private mDisposed As Boolean = False
    ''' <summary>
    ''' ADJUNCTIVEID of the last grid row clicked, used by DataBindingComplete to find and reselect
    ''' that row after the list is reset.
    ''' </summary>
    Private mSelectedAdjunctiveID As Integer = 0
    ''' <summary>
    ''' Trimmed Name of the row as it was on CellEnter; CellValidating compares the edited text
    ''' against it so duplicate checks run only for real changes.
    ''' </summary>
    Private mCurrentRowValue As String = String.Empty
    ''' <summary>
    ''' mCurrentRowIndex comes from CellEnter and mValidatingRowIndex from CellValidating; the Name
    ''' comparison is used only when both point at the same row.
    ''' </summary>
    Private mCurrentRowIndex As Int16 = 0
    Private mValidatingRowIndex As Int16 = 0
    ''' <summary>
    ''' Set by CellValidating when the edited Name differs from mCurrentRowValue; gates the
    ''' duplicate lookup.
    ''' </summary>
    Private mValueChanged As Boolean = False
    ''' <summary>
    ''' When True, UpdateRow writes 'N' to the Active cell instead of toggling it.
    ''' ValidateMaxCount4Active sets it after refusing a check, and UpdateRow clears it after one
    ''' use.
    ''' </summary>
    Private mUncheckActive4MaxCount As Boolean = True
    ''' <summary>
    ''' Set by a click on the grid Active column. UpdateRow then flips the cell value it reads,
    ''' because the click is handled before the new value is committed, and clears the flag.
    ''' </summary>
    Private mActiveStatusChanged As Boolean = False
    ''' <summary>
    ''' Same single-use flip flag for the individual-only column, set only for options not
    ''' referenced by contacts.
    ''' </summary>
    Private mIOStatusChanged As Boolean = False
    ''' <summary>
    ''' Result of the last CellValidating; while True, CellEnter leaves the row state untouched so
    ''' the cancelled cell keeps its error.
    ''' </summary>
    Private mValidated As Boolean = False
    ''' <summary>
    ''' Rule failures gathered by UpdateStandardEligibilityOption and thrown together as one
    ''' FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Second view over the additional options, apart from the grid's DataSource, used only to Find
    ''' a row index by ADJUNCTIVEID.
    ''' </summary>
    Private mAddOptionsBindingSource As New BindingSource
    Private mKeyCode As Integer
    ' window message codes
    Private Const WM_BUTTONDOWN As Int32 = &HA4
    Private Const WM_BUTTONUP As Int32 = &HA5
    Private Const WM_CLOSE As Int32 = &H10
    Private Const WM_SYSCOMMAND As Int32 = &H112
    Private Const SC_CLOSE As Int32 = &HF060
    ' Checkbox Values
    Private Const CheckedValue As String = "Y"
    Private Const UnCheckedValue As String = "N"
#End Region
#Region " Event Handlers "
    ''' <summary>
    ''' The wait cursor covers the two service calls made by Initialize.
    ''' </summary>
    Private Sub frmAdjunctiveEligibility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Saves only when CheckDatasetChangesInDetail finds a real difference, then closes.
    ''' SaveChanges reports its own errors, so the form is disposed even when the save fails.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Try
            If DataSetChanged() Then
                SaveChanges()
            End If
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Edits live only in the in-memory DataSet, so disposing without SaveChanges discards them.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        mDisposed = True
        Me.Dispose()
    End Sub
    Private Sub frmAdjunctiveEligibility_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Checking the box goes through the 25-active limit first, which either writes the option or
    ''' unchecks the box again; unchecking writes the option straight away.
    ''' </summary>
    Private Sub cbxFoodStamps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFoodStamps.CheckedChanged
        Dim cbx As CheckBox = DirectCast(sender, CheckBox)
        If cbx.Checked Then
            ValidateMaxCount4Active(False, Sender:=sender, Type:=AdjEligibilityTypes.FoodStamps)
        Else
            UpdateStandardEligibilityOption(AdjEligibilityTypes.FoodStamps)
        End If
    End Sub
    Private Sub cbxTANF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTANF.CheckedChanged
        Dim cbx As CheckBox = DirectCast(sender, CheckBox)
        If cbx.Checked Then
            ValidateMaxCount4Active(False, Sender:=sender, Type:=AdjEligibilityTypes.TANF)
        Else
            UpdateStandardEligibilityOption(AdjEligibilityTypes.TANF)
        End If
    End Sub
    Private Sub cbxMedicaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxMedicaid.CheckedChanged
        Dim cbx As CheckBox = DirectCast(sender, CheckBox)
        If cbx.Checked Then
            ValidateMaxCount4Active(False, Sender:=sender, Type:=AdjEligibilityTypes.Medicaid)
        Else
            UpdateStandardEligibilityOption(AdjEligibilityTypes.Medicaid)
        End If
    End Sub
    Private Sub cbxFDPIR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFDPIR.CheckedChanged
        Dim cbx As CheckBox = DirectCast(sender, CheckBox)
        If cbx.Checked Then
            ValidateMaxCount4Active(False, Sender:=sender, Type:=AdjEligibilityTypes.FDPIR)
        Else
            UpdateStandardEligibilityOption(AdjEligibilityTypes.FDPIR)
        End If
    End Sub
    ''' <summary>
    ''' Individual-only changes are not limited, so they write the option directly;
    ''' UpdateStandardEligibilityOption rereads all three controls for the type, not just this box.
    ''' </summary>
    Private Sub cbxFIOFoodStamps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFIOFoodStamps.CheckedChanged
        UpdateStandardEligibilityOption(AdjEligibilityTypes.FoodStamps)
    End Sub
    Private Sub cbxFIOTANF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFIOTANF.CheckedChanged
        UpdateStandardEligibilityOption(AdjEligibilityTypes.TANF)
    End Sub
    Private Sub cbxFIOMedicaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFIOMedicaid.CheckedChanged
        UpdateStandardEligibilityOption(AdjEligibilityTypes.Medicaid)
    End Sub
    Private Sub cbxFIOFDPIR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFIOFDPIR.CheckedChanged
        UpdateStandardEligibilityOption(AdjEligibilityTypes.FDPIR)
    End Sub
    ''' <summary>
    ''' Leaving the name box writes the option. A blank or duplicate name is reported through
    ''' HandleException rather than by cancelling the event, and UpdateStandardEligibilityOption
    ''' moves focus back to the box itself.
    ''' </summary>
    Private Sub txtNameFoodStamps_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameFoodStamps.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            UpdateStandardEligibilityOption(AdjEligibilityTypes.FoodStamps)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub txtNameTANF_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameTANF.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            UpdateStandardEligibilityOption(AdjEligibilityTypes.TANF)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub txtNameMedicaid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameMedicaid.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            UpdateStandardEligibilityOption(AdjEligibilityTypes.Medicaid)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub txtNameFDPIR_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameFDPIR.Validating
        Me.Cursor = Cursors.WaitCursor
        Try
            UpdateStandardEligibilityOption(AdjEligibilityTypes.FDPIR)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Filters each keystroke with CheckName before it reaches the text box.
    ''' </summary>
    Private Sub txtNameFoodStamps_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameFoodStamps.KeyPress
        Try
            CheckName(sender, e)
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    Private Sub txtNameTANF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameTANF.KeyPress
        Try
            CheckName(sender, e)
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    Private Sub txtNameMedicaid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameMedicaid.KeyPress
        Try
            CheckName(sender, e)
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    Private Sub txtNameFDPIR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameFDPIR.KeyPress
        Try
            CheckName(sender, e)
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Acts only on the Delete button column. Header clicks (row index -1), the new-row
    ''' placeholder, disabled buttons and a No answer all leave the grid unchanged.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAdditionalOptions.CellClick
        Dim mDeleteButton As New DataGridViewDisableButtonCell
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            mDeleteButton = DirectCast(dgvAdditionalOptions.Rows(e.RowIndex).Cells("Delete"), DataGridViewDisableButtonCell)
        End If
        If e.ColumnIndex = dgvAdditionalOptions.Columns("Delete").Index Then
            Dim result As DialogResult
            If dgvAdditionalOptions.Rows(e.RowIndex).IsNewRow Then
                Exit Sub
            End If
            If Not mDeleteButton.Enabled Then
                Exit Sub
            End If
            result = MessageBox.Show("Do you want to delete this additional adjunctive item? ", "Delete adjucntive item", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.No Then
                Exit Sub
            End If
            ' CellEnter is detached while rows are hidden and the current cell is cleared, so it
            ' does not run against rows in the middle of removal; it is reattached at the end.
            RemoveHandler dgvAdditionalOptions.CellEnter, AddressOf dgvAdditionalOptions_CellEnter
            Dim mAdditionalID As Integer
            mAdditionalID = CInt(dgvAdditionalOptions.CurrentRow.Cells(0).Value)
            ' A non-negative ID is handed to DeleteRow, and grid rows whose data row is now
            ' Deleted are hidden rather than removed; any other ID removes the clicked grid row
            ' directly.
            If mAdditionalID >= 0 Then
                mAdjunctiveEligibility.DeleteRow(mAdditionalID)
                ' Every row is rescanned, so rows deleted earlier stay hidden too. CurrentCell is
                ' cleared first because a DataGridView cannot hide its current row. A missing data
                ' row returns Nothing and is skipped.
                For i As Integer = 0 To dgvAdditionalOptions.Rows.Count - 1
                    mAdditionalID = CInt(dgvAdditionalOptions.Rows(i).Cells(0).Value)
                    Dim drAdjunctiveEligibility As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow
                    drAdjunctiveEligibility = mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.FindByADJUNCTIVEID(mAdditionalID)
                    If drAdjunctiveEligibility IsNot Nothing Then
                        If drAdjunctiveEligibility.RowState = DataRowState.Deleted Then
                            dgvAdditionalOptions.CurrentCell = Nothing
                            dgvAdditionalOptions.Rows(i).Visible = False
                        End If
                    End If
                Next
                ' Afterwards the clicked row's Delete button is enabled only while a selected row
                ' with a non-blank Name remains; otherwise it is disabled.
                dgvAdditionalOptions.ClearSelection()
                If dgvAdditionalOptions.SelectedRows.Count > 0 Then
                    Dim row As DataGridViewRow = dgvAdditionalOptions.SelectedRows(0)
                    Dim strval As String = row.Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName).Value.ToString.Trim

                    If strval <> String.Empty Then
                        mDeleteButton.Enabled = True
                    Else
                        mDeleteButton.Enabled = False
                    End If
                Else
                    mDeleteButton.Enabled = False
                End If
            Else
                dgvAdditionalOptions.Rows.RemoveAt(e.RowIndex)
            End If

            AddHandler dgvAdditionalOptions.CellEnter, AddressOf dgvAdditionalOptions_CellEnter
        End If
    End Sub
    ''' <summary>
    ''' Records the ID of the clicked data row before any rebinding, so DataBindingComplete can
    ''' restore the selection. The new-row placeholder and header clicks are ignored, and a row with
    ''' no ID stores 0.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvAdditionalOptions.CellMouseDown
        If mLoaded Then
            With dgvAdditionalOptions
                If e.RowIndex > -1 AndAlso Not .Rows(e.RowIndex).IsNewRow Then
                    If .Item(0, e.RowIndex).Value IsNot Nothing Then
                        mSelectedAdjunctiveID = DirectCast(.Item(0, e.RowIndex).Value, Integer)
                    Else
                        mSelectedAdjunctiveID = Nothing
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' After a full reset of the bound list, reselects the remembered row if the binding source
    ''' still finds its ID; if not, it clears the selection and reapplies the assigned-option locks.
    ''' Column sorting is turned off on every pass.
    ''' </summary>
    Private Sub dgvAdditionalOptions_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvAdditionalOptions.DataBindingComplete
        If mLoaded Then
            If Not String.IsNullOrEmpty(mSelectedAdjunctiveID) AndAlso e.ListChangedType = System.ComponentModel.ListChangedType.Reset Then
                ' Find returns -1 when the ID is no longer in the list.
                Dim rowIndex As Int16 = CType(Me.mAddOptionsBindingSource.Find(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVEIDColumn.ColumnName, mSelectedAdjunctiveID), Int16)
                If rowIndex > -1 Then
                    Dim mArgs(0) As Object
                    mArgs(0) = rowIndex
                    ' The reselection is posted with BeginInvoke so it runs after the current
                    ' binding pass has finished rather than inside it.
                    dgvAdditionalOptions.BeginInvoke(New DGVDelegate(AddressOf ReSelectDataGridViewRow), mArgs)
                Else
                    With dgvAdditionalOptions
                        DisableAssignedOptions()
                        .CurrentCell = Nothing
                        .ClearSelection()
                    End With
                End If
            End If

        End If
        Dim column As DataGridViewColumn
        For Each column In dgvAdditionalOptions.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next column
    End Sub
    ''' <summary>
    ''' Sets per-cell read-only state and the Delete button for the row being entered. Assigned
    ''' options may change only Active, rows with a Name are fully editable, and rows with a blank
    ''' Name allow only Name typing.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAdditionalOptions.CellEnter
        Dim mRow As DataGridViewRow = New DataGridViewRow
        Dim DeleteButton As New DataGridViewDisableButtonCell

        ' The row index is recorded even when the method exits early, since CellValidating
        ' compares against it.
        DeleteButton = DirectCast(dgvAdditionalOptions.Rows(e.RowIndex).Cells("Delete"), DataGridViewDisableButtonCell)
        ' Get the Current Row index
        mCurrentRowIndex = CType(e.RowIndex, Int16)

        If mValidated Then
            Exit Sub
        End If

        mRow = dgvAdditionalOptions.Rows(e.RowIndex)
        If mLoaded Then
            If Not dgvAdditionalOptions.DataSource Is Nothing Then
                ' Cell 0 holds ADJUNCTIVEID.
                Dim adjId As Integer = CInt(dgvAdditionalOptions.Rows(e.RowIndex).Cells(0).Value)
                If Not mAssignedEligibilitiesList Is Nothing AndAlso mAssignedEligibilitiesList.Contains(adjId) Then
                    dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("Active").Index).ReadOnly = False
                    dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("INDIVIDUALONLY").Index).ReadOnly = True
                Else
                    Dim mValue As String = dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("Name").Index).Value.ToString.Trim
                    ' For new rows the only the text can be entered, no data entry allowed until Name column text entry is done.
                    If mValue <> String.Empty Then
                        ' Allow delete action on the cell.
                        If mNewRow OrElse Not CType(dgvAdditionalOptions.Rows(e.RowIndex).DataBoundItem, DataRowView).IsNew Then
                            DeleteButton.Enabled = False
                        Else
                            DeleteButton.Enabled = True
                        End If
                        dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("Name").Index).ReadOnly = False
                        dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("Active").Index).ReadOnly = False
                        dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("INDIVIDUALONLY").Index).ReadOnly = False
                    Else
                        ' Disable the deletion the first time the new row is added.
                        DeleteButton.Enabled = False
                        dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("Active").Index).ReadOnly = True
                        dgvAdditionalOptions.Rows(e.RowIndex).Cells(dgvAdditionalOptions.Columns("INDIVIDUALONLY").Index).ReadOnly = True
                    End If
                End If
                If dgvAdditionalOptions.Rows.Count > 1 Then
                    ' Store the row value to identify data entry done in a cell
                    ' in that row.
                    mCurrentRowValue = dgvAdditionalOptions.Rows(e.RowIndex).Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName).Value.ToString().Trim()
                End If
            End If
        End If
        ' This final step overrides the choices above. The placeholder and uncommitted rows get
        ' Delete enabled, and entering any other row reapplies DisableAssignedOptions across the
        ' whole grid.
        If dgvAdditionalOptions.Rows(e.RowIndex).IsNewRow OrElse (Not mRow.DataBoundItem Is Nothing AndAlso CType(mRow.DataBoundItem, DataRowView).IsNew) Then
            DeleteButton.Enabled = True
        Else
            ' Do not allow Name edit for assigned additional elgibilities
            DisableAssignedOptions()
        End If
    End Sub
    ''' <summary>
    ''' Column indexes 3 and 4 are INDIVIDUALONLY and ACTIVE, fixed by the order in
    ''' InitDataAdditionalGridView. The double-click events are routed here as well, so fast
    ''' repeated clicks still record each toggle.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAdditionalOptions.CellContentClick, dgvAdditionalOptions.CellContentDoubleClick, dgvAdditionalOptions.CellDoubleClick
        If e.RowIndex > -1 AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 3) Then
            If dgvAdditionalOptions.Rows(e.RowIndex).IsNewRow Then
                Exit Sub
            End If
            ' Cell 2 is Name; flags on a row without a name are not processed.
            If String.IsNullOrEmpty(dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.ToString) Then
                Exit Sub
            End If
            Dim adjId As Integer = CInt(dgvAdditionalOptions.Rows(e.RowIndex).Cells(0).Value)
            ' Assigned options can change only Active. A click on their individual-only cell still
            ' rewrites the row, but without setting mIOStatusChanged, so that value is left as it
            ' is.
            If Not mAssignedEligibilitiesList Is Nothing AndAlso mAssignedEligibilitiesList.Contains(adjId) Then
                dgvAdditionalOptions.Rows(e.RowIndex).Cells(4).ReadOnly = False
                dgvAdditionalOptions.Rows(e.RowIndex).Cells(3).ReadOnly = True
                Select Case e.ColumnIndex
                    Case 4
                        ' Runs the 25-active limit and sets mActiveStatusChanged before UpdateRow
                        ' reads the cell.
                        ValidateMaxCount4Active(True, e.RowIndex)
                End Select
                UpdateRow(e.RowIndex)
            Else
                dgvAdditionalOptions.Rows(e.RowIndex).Cells(4).ReadOnly = False
                dgvAdditionalOptions.Rows(e.RowIndex).Cells(3).ReadOnly = False
                Select Case e.ColumnIndex
                    Case 4
                        ValidateMaxCount4Active(True, e.RowIndex)
                    Case 3
                        ' Tells UpdateRow to flip the individual-only value it reads, since the
                        ' clicked value is not yet committed.
                        mIOStatusChanged = True
                End Select
                UpdateRow(e.RowIndex)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rejects flag edits on rows with a blank Name, and blank or duplicate Names. Each rejection
    ''' sets row or cell error text, shows a message and cancels so the cell keeps focus.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvAdditionalOptions.CellValidating
        Dim msg As String = String.Empty
        If e.RowIndex < 0 Then Exit Sub
        mValidatingRowIndex = e.RowIndex
        dgvAdditionalOptions.Rows(e.RowIndex).ErrorText = String.Empty
        ' The new-row placeholder is never validated, so the user can leave it without typing.
        If dgvAdditionalOptions.Rows(e.RowIndex).IsNewRow Then
            Exit Sub
        End If
        Dim adjId As Integer
        Dim Index As Int16
        Dim mDeleteButton As New DataGridViewDisableButtonCell
        With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
            ' Active Colunm Cell
            If dgvAdditionalOptions.Columns(e.ColumnIndex).Name = .ACTIVEColumn.ColumnName AndAlso (String.IsNullOrEmpty(dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.ToString) Or dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.trim.ToString = String.Empty) Then
                msg = "An entry is required for the Name of the adjunctive eligibility option."
                dgvAdditionalOptions.Rows(e.RowIndex).ErrorText = msg
                dgvAdditionalOptions.RefreshEdit()
                MessageBox.Show(msg, "Empty Value Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' Individual Only column cell
            If dgvAdditionalOptions.Columns(e.ColumnIndex).Name = .INDIVIDUALONLYColumn.ColumnName AndAlso (String.IsNullOrEmpty(dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.ToString) Or dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.trim.ToString = String.Empty) Then
                msg = "An entry is required for the Name of the adjunctive eligibility option."
                dgvAdditionalOptions.Rows(e.RowIndex).ErrorText = msg
                MessageBox.Show(msg, "Empty Value Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dgvAdditionalOptions.RefreshEdit()
                e.Cancel = True
            End If
        End With

        ' If the Name column, text changed and loses the focus  then ceck for duplicates.
        If dgvAdditionalOptions.Columns(e.ColumnIndex).Name = mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName Then
            If (e.FormattedValue IsNot Nothing AndAlso String.IsNullOrEmpty(e.FormattedValue.ToString)) Or e.FormattedValue.trim.ToString = String.Empty Then
                msg = "An entry is required for the Name of the adjunctive eligibility option."
                dgvAdditionalOptions(e.ColumnIndex, e.RowIndex).ErrorText = msg
                dgvAdditionalOptions.RefreshEdit()
                MessageBox.Show(msg, "Empty Value Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            Else
                ' Duplicate checking runs only when validating the row CellEnter recorded and the
                ' text differs from its stored Name. For example, entering a row named 'Dairy' and
                ' leaving 'Dairy' unchanged skips the lookup.
                If mCurrentRowIndex = mValidatingRowIndex AndAlso (mCurrentRowValue <> e.FormattedValue) Then
                    mValueChanged = True
                Else
                    mValueChanged = False
                End If
                If mValueChanged Then
                    Index = e.RowIndex
                    adjId = CInt(dgvAdditionalOptions.Rows(e.RowIndex).Cells(0).Value)
                    ' Check for the existing grid values
                    If DuplicateName(e.FormattedValue.ToString.Trim, adjId) Then
                        msg = "The Name entered for the adjunctive eligibility option '" & e.FormattedValue.ToString.Trim & "' already exists. Please enter a different value."
                        dgvAdditionalOptions.Rows(e.RowIndex).ErrorText = msg
                        MessageBox.Show(msg, "Duplicate Adjunctive Eligibility Option Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        dgvAdditionalOptions.RefreshEdit()
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Else
            e.Cancel = False
        End If

        ' Remembered so the next CellEnter leaves things alone after a cancelled validation.
        mValidated = e.Cancel

        ' A row still without a Name keeps Delete enabled so it can be discarded.
        If dgvAdditionalOptions.Rows(e.RowIndex).IsNewRow Or String.IsNullOrEmpty(dgvAdditionalOptions.Rows(e.RowIndex).Cells(2).Value.ToString) Then
            mDeleteButton = DirectCast(dgvAdditionalOptions.Rows(e.RowIndex).Cells("Delete"), DataGridViewDisableButtonCell)
            mDeleteButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A cell that failed validation only has its error text cleared. Any other edited cell writes
    ''' the whole row to the DataSet through UpdateRow, with the same assigned-option locks as
    ''' CellContentClick.
    ''' </summary>
    Private Sub dgvAdditionalOptions_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAdditionalOptions.CellEndEdit
        Try
            If dgvAdditionalOptions(e.ColumnIndex, e.RowIndex).ErrorText <> String.Empty Then
                Dim cell As DataGridViewCell = dgvAdditionalOptions(e.ColumnIndex, e.RowIndex)
                cell.ErrorText = String.Empty
            ElseIf e.RowIndex > -1 Then
                Select Case e.ColumnIndex
                    Case 4, 3
                        Dim adjId As Integer = CInt(dgvAdditionalOptions.Rows(e.RowIndex).Cells(0).Value)
                        If Not mAssignedEligibilitiesList Is Nothing AndAlso mAssignedEligibilitiesList.Contains(adjId) Then
                            dgvAdditionalOptions.Rows(e.RowIndex).Cells(4).ReadOnly = False
                            dgvAdditionalOptions.Rows(e.RowIndex).Cells(3).ReadOnly = True
                            UpdateRow(e.RowIndex)
                        Else
                            dgvAdditionalOptions.Rows(e.RowIndex).Cells(4).ReadOnly = False
                            dgvAdditionalOptions.Rows(e.RowIndex).Cells(3).ReadOnly = False
                            UpdateRow(e.RowIndex)
                        End If
                    Case Else
                        UpdateRow(e.RowIndex)
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' A value the Active or individual-only cell cannot handle is replaced with 'N', and the event
    ''' is cancelled.
    ''' </summary>
    Private Sub dgvAdditionalOptions_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvAdditionalOptions.DataError
        If e.ColumnIndex = 4 Then
            dgvAdditionalOptions.Rows(e.RowIndex).Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn.ColumnName).Value = UnCheckedValue
        End If
        If e.ColumnIndex = 3 Then
            dgvAdditionalOptions.Rows(e.RowIndex).Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn.ColumnName).Value = UnCheckedValue
        End If
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Seeds the new-row placeholder: no standard type, both flags 'N' and locked until a Name
    ''' exists, and audit fields set to the signed-in staff member and the current time.
    ''' </summary>
    Private Sub dgvAdditionalOptions_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvAdditionalOptions.DefaultValuesNeeded
        With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
            e.Row.Cells(.ADJUNCTIVETYPEColumn.ColumnName).Value = AdjEligibilityTypes.None
            e.Row.Cells(.ACTIVEColumn.ColumnName).Value = UnCheckedValue
            e.Row.Cells(.ACTIVEColumn.ColumnName).ReadOnly = True
            e.Row.Cells(.INDIVIDUALONLYColumn.ColumnName).Value = UnCheckedValue
            e.Row.Cells(.INDIVIDUALONLYColumn.ColumnName).ReadOnly = True
            e.Row.Cells(.CREATEUSERIDColumn.ColumnName).Value = ApplicationManager.CurrentStaffMember.Identity.Name
            e.Row.Cells(.CREATEDTTMColumn.ColumnName).Value = Now()
            e.Row.Cells(.MODIFYUSERIDColumn.ColumnName).Value = ApplicationManager.CurrentStaffMember.Identity.Name
            e.Row.Cells(.MODIFYDTTMColumn.ColumnName).Value = Now()
        End With
    End Sub
    Private Sub dgvAdditionalOptions_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvAdditionalOptions.UserAddedRow
        With dgvAdditionalOptions
            ' this gets the correct RowHeight assigned and used for scrolling
            RemoveHandler .CellValidating, AddressOf dgvAdditionalOptions_CellValidating
            If .RowCount > 1 Then
                ' Keeps the just-added row in view. With two or more rows the display starts one
                ' row above the last, so both the committed row and the fresh placeholder show.
                .FirstDisplayedScrollingRowIndex = .RowCount - 2
            Else
                .FirstDisplayedScrollingRowIndex = .RowCount - 1
            End If
            mNewRow = True ' Newly added flag
            AddHandler .CellValidating, AddressOf dgvAdditionalOptions_CellValidating
        End With
    End Sub
    ''' <summary>
    ''' Keyboard deletion asks for confirmation, with No as the default button; the placeholder row
    ''' is deleted without asking.
    ''' </summary>
    Private Sub dgvAdditionalOptions_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvAdditionalOptions.UserDeletingRow
        If Not e.Row.IsNewRow Then
            Dim result As DialogResult
            result = MessageBox.Show("Are you sure you want to delete the selected adjunctive eligibility option?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keys typed into the grid itself, not its editing control, are accepted only if Utilities
    ''' classes them as letters or special characters; any other key is swallowed.
    ''' </summary>
    Private Sub dgvAdditionalOptions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAdditionalOptions.KeyPress
        Try
            e.Handled = Not (Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or Utilities.IsSpecialCharacters(AscW(e.KeyChar)))
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' The Name column's editing control gets CheckName as its key filter. For other columns the
    ''' handler is removed, since the grid reuses editing controls across cells.
    ''' </summary>
    Private Sub dgvAdditionalOptions_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvAdditionalOptions.EditingControlShowing
        Try
            If dgvAdditionalOptions.CurrentCell.ColumnIndex = 2 Then ' Desired Column
                AddHandler e.Control.KeyPress, AddressOf CheckName
            Else
                RemoveHandler e.Control.KeyPress, AddressOf CheckName
                RemoveHandler e.Control.KeyPress, AddressOf CheckName
            End If
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Load order matters. Handlers are detached first so filling the check boxes does not write
    ''' back. Contacts load before the assigned list, which must exist before the display steps lock
    ''' assigned options. Grid columns are built before binding because AutoGenerateColumns is off.
    ''' </summary>
    Private Sub Initialize()
        Try
            Me.Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(wic_edit_personal_properties)
            ' F1 help resolves against a help file under the application base directory and opens
            ' by topic ID.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.REFUTIL, MainExecutableModeEnum.None)
            HelpProvider1.SetHelpKeyword(Me, "402500")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            AddRemoveHandlers(False)
            LoadAdjuctiveEligibilties()
            LoadAdjEligibilityContacts()
            GetAssignedEligibilitieslList()
            DisplayStandardEligibilities()
            InitDataAdditionalGridView(dgvAdditionalOptions)
            DisplayAdditionalEligibilities()

            With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
                ' These audit columns are left out of the confirmation view of changes.
                mIgnoreColsList.Add(.CREATEUSERIDColumn.ColumnName)
                mIgnoreColsList.Add(.CREATEDTTMColumn.ColumnName)
                mIgnoreColsList.Add(.MODIFYUSERIDColumn.ColumnName)
                mIgnoreColsList.Add(.MODIFYDTTMColumn.ColumnName)
            End With
            Dim Count As Integer = 0
            Count = Me.AdditionalEligibilities.Count
            ' Handlers go back on, and mLoaded is set, only after every control holds its loaded
            ' value.
            AddRemoveHandlers(True)
            mLoaded = True
            For Index As Integer = 0 To dgvAdditionalOptions.Columns.Count - 1
                ' Header-click sorting is turned off; DataBindingComplete does the same after each
                ' rebinding.
                dgvAdditionalOptions.Columns(Index).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Attaches or detaches, as one set, the grid CellEnter and CellValidating handlers and all
    ''' eight standard-option CheckedChanged handlers, so values can be set in code without
    ''' triggering writes.
    ''' </summary>
    Private Sub AddRemoveHandlers(ByVal Add As Boolean)
        Try
            If Add Then
                With dgvAdditionalOptions
                    AddHandler .CellEnter, AddressOf dgvAdditionalOptions_CellEnter
                    AddHandler .CellValidating, AddressOf dgvAdditionalOptions_CellValidating
                End With
                AddHandler cbxFoodStamps.CheckedChanged, AddressOf cbxFoodStamps_CheckedChanged
                AddHandler cbxTANF.CheckedChanged, AddressOf cbxTANF_CheckedChanged
                AddHandler cbxMedicaid.CheckedChanged, AddressOf cbxMedicaid_CheckedChanged
                AddHandler cbxFDPIR.CheckedChanged, AddressOf cbxFDPIR_CheckedChanged
                AddHandler cbxFIOFoodStamps.CheckedChanged, AddressOf cbxFIOFoodStamps_CheckedChanged
                AddHandler cbxFIOTANF.CheckedChanged, AddressOf cbxFIOTANF_CheckedChanged
                AddHandler cbxFIOMedicaid.CheckedChanged, AddressOf cbxFIOMedicaid_CheckedChanged
                AddHandler cbxFIOFDPIR.CheckedChanged, AddressOf cbxFIOFDPIR_CheckedChanged
            Else
                With dgvAdditionalOptions
                    RemoveHandler .CellEnter, AddressOf dgvAdditionalOptions_CellEnter
                    RemoveHandler .CellValidating, AddressOf dgvAdditionalOptions_CellValidating
                End With
                RemoveHandler cbxFoodStamps.CheckedChanged, AddressOf cbxFoodStamps_CheckedChanged
                RemoveHandler cbxTANF.CheckedChanged, AddressOf cbxTANF_CheckedChanged
                RemoveHandler cbxMedicaid.CheckedChanged, AddressOf cbxMedicaid_CheckedChanged
                RemoveHandler cbxFDPIR.CheckedChanged, AddressOf cbxFDPIR_CheckedChanged
                RemoveHandler cbxFIOFoodStamps.CheckedChanged, AddressOf cbxFIOFoodStamps_CheckedChanged
                RemoveHandler cbxFIOTANF.CheckedChanged, AddressOf cbxFIOTANF_CheckedChanged
                RemoveHandler cbxFIOMedicaid.CheckedChanged, AddressOf cbxFIOMedicaid_CheckedChanged
                RemoveHandler cbxFIOFDPIR.CheckedChanged, AddressOf cbxFIOFDPIR_CheckedChanged
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Wraps the service data in the business object that every other method reads.
    ''' </summary>
    Private Sub LoadAdjuctiveEligibilties()
        Try
            mAdjunctiveEligibility = New WIC.Participant.AdjunctiveEligibility(GetAdjunctiveEligibility())
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the options as XML from the participant service, lets DataSetTranslator check it
    ''' before parsing, and reads it into a new typed DataSet.
    ''' </summary>
    Private Function GetAdjunctiveEligibility() As dsAdjunctiveEligibility
        GetAdjunctiveEligibility = Nothing
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAdjunctiveEligibility()
        Dim dsTranslator As New DataSetTranslator()
        dsTranslator.CheckForException(xml)
        Dim xmlStringReader As New StringReader(xml)
        GetAdjunctiveEligibility = New dsAdjunctiveEligibility
        GetAdjunctiveEligibility.ReadXml(xmlStringReader)
        ' Marks every loaded row Unchanged, so GetChanges later returns only the user's edits.
        GetAdjunctiveEligibility.AcceptChanges()
    End Function
    Private Sub LoadAdjEligibilityContacts()
        Try
            mAdjEligibilityContact = New WIC.Participant.AdjunctiveEligibilityContact(GetAdjEligibilityContact())
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same service-to-typed-DataSet pattern for the contact links; this form only reads these
    ''' rows, so no AcceptChanges follows.
    ''' </summary>
    Private Function GetAdjEligibilityContact() As dsAdjEligibilityContact
        GetAdjEligibilityContact = Nothing
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAdjunctiveIDsFromContacts()
        Dim dsTranslator As New DataSetTranslator()
        dsTranslator.CheckForException(xml)
        Dim xmlStringReader As New StringReader(xml)
        GetAdjEligibilityContact = New dsAdjEligibilityContact
        GetAdjEligibilityContact.ReadXml(xmlStringReader)
    End Function
    ' This method makes records of participants who got assigned to any of the adjunctive eligibility types (Standard and Addional)
    Private Sub GetAssignedEligibilitieslList()
        ' Copies each contact row's ADJUNCTIVEID into mAssignedEligibilitiesList without removing
        ' duplicates; an empty table leaves the list empty and nothing gets locked.
        Dim objCIAIRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
        Dim objCIAITable As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMDataTable
        Try
            objCIAITable = mAdjEligibilityContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
            If objCIAITable.Rows.Count > 0 Then
                For Each objCIAIRow In objCIAITable.Rows
                    mAssignedEligibilitiesList.Add(objCIAIRow(objCIAITable.ADJUNCTIVEIDColumn.ColumnName))
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Pushes each standard option row into its fixed trio of controls, chosen by ADJUNCTIVETYPE. A
    ''' type outside the four cases writes into throwaway controls created on the spot. Options
    ''' linked to contacts keep only the Active box enabled.
    ''' </summary>
    Private Sub DisplayStandardEligibilities()
        Dim drv As DataRowView
        Dim isActive As Boolean = False
        If Me.StandardEligibilities.Count > 0 Then
            For Each drv In Me.StandardEligibilities
                Dim IOstatus As Boolean
                With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
                    Dim objIOCheckBox As New CheckBox
                    Dim objNameTextBox As New TextBox
                    Dim objActiveCheckBox As New CheckBox
                    Dim mAdjunctiveID, mAdjunctiveType As Integer
                    Dim mName As String
                    ' ID and type are converted to Int32 and the name to String; a DBNull in any
                    ' of them throws and stops the load.
                    mAdjunctiveID = CType(drv(.ADJUNCTIVEIDColumn.ColumnName), Int32)
                    mAdjunctiveType = CType(drv(.ADJUNCTIVETYPEColumn.ColumnName), Int32)
                    mName = CStr(drv(.NAMEColumn.ColumnName))
                    IOstatus = False
                    isActive = False
                    ' Only an exact 'Y' counts as checked; 'N', DBNull or any other value leaves
                    ' the box clear.
                    If drv(.ACTIVEColumn.ColumnName).Equals(CheckedValue) Then
                        isActive = True
                    End If
                    If drv(.INDIVIDUALONLYColumn.ColumnName).Equals(CheckedValue) Then
                        IOstatus = True
                    End If
                    Select Case mAdjunctiveType
                        Case AdjEligibilityTypes.FoodStamps
                            objIOCheckBox = Me.cbxFIOFoodStamps
                            objNameTextBox = Me.txtNameFoodStamps
                            objActiveCheckBox = Me.cbxFoodStamps
                        Case AdjEligibilityTypes.TANF
                            objIOCheckBox = Me.cbxFIOTANF
                            objNameTextBox = Me.txtNameTANF
                            objActiveCheckBox = Me.cbxTANF
                        Case AdjEligibilityTypes.Medicaid
                            objIOCheckBox = Me.cbxFIOMedicaid
                            objNameTextBox = Me.txtNameMedicaid
                            objActiveCheckBox = Me.cbxMedicaid
                        Case AdjEligibilityTypes.FDPIR
                            objIOCheckBox = Me.cbxFIOFDPIR
                            objNameTextBox = Me.txtNameFDPIR
                            objActiveCheckBox = Me.cbxFDPIR
                    End Select
                    objIOCheckBox.Checked = IOstatus
                    objNameTextBox.Text = mName
                    objActiveCheckBox.Checked = isActive
                    ' Check if the additional eligibilities exists in contacts tbale
                    ' If they exists desable the option.
                    If Not Me.mAssignedEligibilitiesList Is Nothing AndAlso Me.mAssignedEligibilitiesList.Contains(mAdjunctiveID) Then
                        objIOCheckBox.Enabled = False
                        objNameTextBox.Enabled = False
                        objActiveCheckBox.Enabled = True
                    Else
                        objIOCheckBox.Enabled = True
                        objNameTextBox.Enabled = True
                        objActiveCheckBox.Enabled = True
                    End If
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' Binds the grid to the additional options with the 'ASC' sort argument, and freezes the Name
    ''' column so it stays visible when scrolling sideways.
    ''' </summary>
    Private Sub DisplayAdditionalEligibilities()
        With dgvAdditionalOptions
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
            .DataSource = Me.AdditionalEligibilities("ASC")
            Dim col1 As DataGridViewColumn = .Columns(2)
            .Columns(col1.Name).Frozen = True
            .Refresh()
            mSelectedAdjunctiveID = CInt(.Item(0, 0).Value)
        End With
        ' Used only by DataBindingComplete to find a row index by ID.
        mAddOptionsBindingSource.DataSource = Me.AdditionalEligibilities("ASC")
        DisableAssignedOptions()
    End Sub
    ''' <summary>
    ''' Returns True when another option already uses Name. The name goes into a DataColumn filter
    ''' expression, so single quotes are doubled to keep the literal intact: Kid's Care becomes
    ''' Kid''s Care. The lookup runs on a copy, so filtering never disturbs the live table.
    ''' </summary>
    Private Function DuplicateName(ByVal Name As String, ByVal AdjID As Integer) As Boolean
        DuplicateName = Nothing
        Try
            Dim mTable As DataTable
            Dim Filter As String
            Name = Name.Replace("'", "''")
            Name = Name.Replace("""", """""")
            With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
                mTable = .Copy
                Filter = .NAMEColumn.ColumnName & " = '" & Name & "'"
                DuplicateName = mAdjunctiveEligibility.NameExists(mTable, Filter, AdjID)
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Writes one standard option from its three controls into the DataSet after checking the name.
    ''' The option's ID is found by type on a table copy and the Y/N values come from the check
    ''' boxes. A blank or duplicate name is not written but added to mBrokenRules; Finally turns any
    ''' collected rule into a FormVerificationException for the caller.
    ''' </summary>
    Private Sub UpdateStandardEligibilityOption(ByVal Type As AdjEligibilityTypes)
        Try
            Dim mErrorMsg As String = String.Empty
            Dim mIOCheckBox, mActiveCheckBox As CheckBox
            Dim mNameTextBox As TextBox
            Dim mName As String = String.Empty
            Dim mActive As String = String.Empty
            Dim mIOnly As String = String.Empty
            Dim mAdjunctiveID As Integer
            ' Skips all work once Cancel has started disposing the form.
            If mDisposed Then Exit Sub
            mBrokenRules.Clear()
            ClearHalo()
            With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
                Dim mUpdatedBy As String = ApplicationManager.CurrentStaffMember.Identity.Name
                mIOCheckBox = New CheckBox
                mNameTextBox = New TextBox
                mActiveCheckBox = New CheckBox
                Dim mTable As DataTable
                Dim Filter As String
                mTable = .Copy
                ' The filter compares ADJUNCTIVETYPE with the enum's integer value in quotes; a
                ' type whose value is 2 gives a filter ending in = '2'.
                Filter = .ADJUNCTIVETYPEColumn.ColumnName & " = '" & CType(Type, Integer) & "'"
                mAdjunctiveID = mAdjunctiveEligibility.GetAdjunctiveIDByType(mTable, Filter)
                Select Case Type
                    Case AdjEligibilityTypes.FoodStamps
                        mIOCheckBox = Me.cbxFIOFoodStamps
                        mNameTextBox = Me.txtNameFoodStamps
                        mActiveCheckBox = Me.cbxFoodStamps
                    Case AdjEligibilityTypes.TANF
                        mIOCheckBox = Me.cbxFIOTANF
                        mNameTextBox = Me.txtNameTANF
                        mActiveCheckBox = Me.cbxTANF
                    Case AdjEligibilityTypes.Medicaid
                        mIOCheckBox = Me.cbxFIOMedicaid
                        mNameTextBox = Me.txtNameMedicaid
                        mActiveCheckBox = Me.cbxMedicaid
                    Case AdjEligibilityTypes.FDPIR
                        mIOCheckBox = Me.cbxFIOFDPIR
                        mNameTextBox = Me.txtNameFDPIR
                        mActiveCheckBox = Me.cbxFDPIR
                End Select
                If mActiveCheckBox.Checked Then
                    mActive = CheckedValue
                Else
                    mActive = UnCheckedValue
                End If
                If mIOCheckBox.Checked Then
                    mIOnly = CheckedValue
                Else
                    mIOnly = UnCheckedValue
                End If
                mName = mNameTextBox.Text
                mErrorMsg = String.Empty
                ' Whitespace-only names count as blank, but a non-blank name is stored with its
                ' spaces as typed.
                If mName.Trim.Length > 0 Then
                    If DuplicateName(mName, mAdjunctiveID) Then
                        mErrorMsg = "The Name entered for the adjunctive eligibility option '" & mNameTextBox.Tag & "' already exists. Please enter a different value."
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.SaveLevel, mErrorMsg, "", CStr(mNameTextBox.Tag))
                        mNameTextBox.Focus()
                    Else
                        ' The business object's UpdateRow receives the found ID, the type, the
                        ' name, the Y/N flags and the current staff member's name.
                        mAdjunctiveEligibility.UpdateRow(mAdjunctiveID, Type, mName, mActive, mIOnly, mUpdatedBy)
                    End If
                Else
                    mErrorMsg = "An entry is required for the Name of the adjunctive eligibility option."
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.SaveLevel, mErrorMsg, "", CStr(mNameTextBox.Tag))
                    mNameTextBox.Focus()
                End If
            End With
        Catch ex As Exception
            ' Any exception becomes a rule, so callers see a single FormVerificationException
            ' type.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.SaveLevel, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                ' Thrown from Finally, this also takes the place of an exception caught above.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            mResourceManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Copies one grid row's Name, Active and individual-only values into the DataSet row with the
    ''' same ADJUNCTIVEID. The two flags are flipped when a click flag is set, because a click is
    ''' handled before the grid commits the new value. For example, clicking an 'N' Active cell
    ''' reads 'N' and stores 'Y', unless the 25 limit refused it and mUncheckActive4MaxCount forces
    ''' 'N'.
    ''' </summary>
    Private Sub UpdateRow(ByVal RowIndex As Integer)
        Dim mUpdatedBy As String = ApplicationManager.CurrentStaffMember.Identity.Name
        Dim mAdjunctiveType As String = String.Empty
        Dim UOName As String = String.Empty
        Dim UActive As String = String.Empty
        Dim UIOnly As String = String.Empty
        Try
            Dim mAdjunctiveID As Integer
            Dim drAdjunctiveEligibility As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow
            ' When no data row matches, nothing is written, but the click flags are still cleared
            ' so they cannot affect a later row.
            drAdjunctiveEligibility = mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.FindByADJUNCTIVEID(CInt(dgvAdditionalOptions.Rows(RowIndex).Cells(0).Value))

            If drAdjunctiveEligibility IsNot Nothing Then

                mAdjunctiveID = drAdjunctiveEligibility.ADJUNCTIVEID
                ' Grid rows are always written with type 0.
                mAdjunctiveType = CStr(0)
                With Me.dgvAdditionalOptions.Rows(RowIndex)
                    ' Extra spaces are removed through Utilities before storing; standard names go
                    ' through without this step.
                    UOName = Utilities.RemoveExtraSpaces(CStr(.Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName).Value))
                    Dim ActiveCheckbox As DataGridViewCheckBoxCell = DirectCast(.Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn.ColumnName), DataGridViewCheckBoxCell)
                    Dim IOCheckbox As DataGridViewCheckBoxCell = DirectCast(.Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn.ColumnName), DataGridViewCheckBoxCell)
                    ' DBNull flags are passed on as Nothing rather than defaulted to 'N'.
                    If ActiveCheckbox.Value Is System.DBNull.Value Then
                        UActive = Nothing
                    Else
                        UActive = CStr(ActiveCheckbox.Value)
                        If mActiveStatusChanged Then
                            ' If the checkbox value updated by code (In the 25 active option check) it will be unchecked
                            ' else if it is changed (checked/unchecked) by the user we must toggle the value.
                            If mUncheckActive4MaxCount Then
                                UActive = "N"
                            Else
                                Select Case UActive
                                    Case "Y"
                                        UActive = "N"
                                    Case Else
                                        UActive = "Y"
                                End Select
                            End If
                            ' Both flags are single-use: after one write they return to False, so
                            ' a later uncheck of a 'Y' cell is toggled to 'N'. When the cell read
                            ' 'Y' before the click, either branch gives 'N'.
                            mUncheckActive4MaxCount = False ' Set back to original unchecked value
                            mActiveStatusChanged = False
                        End If
                    End If
                    If IOCheckbox.Value Is System.DBNull.Value Then
                        UIOnly = Nothing
                    Else
                        UIOnly = CStr(IOCheckbox.Value)
                        If mIOStatusChanged Then
                            Select Case UIOnly
                                Case "Y"
                                    UIOnly = "N"
                                Case Else
                                    UIOnly = "Y"
                            End Select
                            mIOStatusChanged = False
                        End If
                    End If
                End With
                ' The row is written even when nothing differs; DataSetChanged later filters out
                ' rows whose trimmed values match their originals.
                mAdjunctiveEligibility.UpdateRow(mAdjunctiveID, CInt(mAdjunctiveType), UOName, UActive, UIOnly, mUpdatedBy)
                If mNewRow Then
                    mNewRow = False  ' Done with new row so set back to old flag
                End If
            Else
                If mActiveStatusChanged Then
                    mActiveStatusChanged = False
                End If
                If mIOStatusChanged Then
                    mIOStatusChanged = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when GetChanges finds pending rows and CheckDatasetChangesInDetail
    ''' confirms one of them really differs; otherwise it returns False.
    ''' </summary>
    Private Function DataSetChanged() As Boolean
        DataSetChanged = Nothing
        Try
            ' GetChanges returns Nothing when no row is added, deleted or modified.
            Dim changedDataSet As DataSet = mAdjunctiveEligibility.DataSet.GetChanges()
            If Not IsNothing(changedDataSet) Then
                If CheckDatasetChangesInDetail() Then
                    DataSetChanged = True
                    Exit Function
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Scans the changed rows. Any added or deleted row counts at once, while a modified row counts
    ''' only if its trimmed Name, Active or individual-only value differs between original and
    ''' current versions. Renaming 'Milk' to 'Milk ' and back leaves the row Modified but unchanged
    ''' here, and audit-column updates alone never count.
    ''' </summary>
    Private Function CheckDatasetChangesInDetail() As Boolean
        Try
            Dim mChanged As Boolean = False
            Dim mDSChanges As DataSet = mAdjunctiveEligibility.DataSet.GetChanges
            ' Only the options table of the change set is examined.
            Dim mDatatable As DataTable = mDSChanges.Tables(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.TableName)
            Dim mDataRow As DataRow
            Dim mAdjID, mName, mNewName, mOldName, mOldActive, mNewActive, mOldIOnly, mNewIOnly As String
            For Each mDataRow In mDatatable.Rows
                If mDataRow.RowState = DataRowState.Added Then
                    mAdjID = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVEIDColumn.ColumnName, DataRowVersion.Current).ToString
                    mName = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName, DataRowVersion.Current).ToString
                    mChanged = True
                    Exit For
                ElseIf mDataRow.RowState = DataRowState.Deleted Then
                    mChanged = True
                    Exit For
                ElseIf mDataRow.RowState = DataRowState.Modified Then
                    mOldName = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName, DataRowVersion.Original).ToString
                    mNewName = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName, DataRowVersion.Current).ToString
                    mOldActive = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn.ColumnName, DataRowVersion.Original).ToString
                    mNewActive = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn.ColumnName, DataRowVersion.Current).ToString
                    mOldIOnly = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn.ColumnName, DataRowVersion.Original).ToString
                    mNewIOnly = mDataRow(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn.ColumnName, DataRowVersion.Current).ToString
                    If Not mOldName.ToString.Trim.Equals(mNewName.ToString.Trim) _
                        Or Not mOldActive.ToString.Trim.Equals(mNewActive.ToString.Trim) _
                        Or Not mOldIOnly.ToString.Trim.Equals(mNewIOnly.ToString.Trim) Then
                        mChanged = True
                        Exit For
                    End If
                End If
            Next
            CheckDatasetChangesInDetail = mChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Shows the pending changes in frmViewDataSetChanges over a merged copy, keyed by
    ''' ADJUNCTIVEID, with Name labelling added and deleted rows and the audit columns hidden.
    ''' Returns the user's answer; the dialog is disposed whatever happens.
    ''' </summary>
    Private Function ConfirmChanges() As DialogResult
        Dim mFrmConfirmDataChanges As New frmViewDataSetChanges
        Dim clonedDataSet As New System.Data.DataSet()
        Try
            ' Merging into a new DataSet gives the dialog its own copy of the changed rows.
            clonedDataSet.Merge(mAdjunctiveEligibility.DataSet.GetChanges())

            With mFrmConfirmDataChanges
                .UpdatedDataSet = clonedDataSet
                .TableName = Me.mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.TableName
                .IDColumnName = Me.mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVEIDColumn.ColumnName
                .AddDelColumnName = Me.mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn.ColumnName
                .IgnoreColumns = Me.mIgnoreColsList
                ConfirmChanges = .ShowDialog()
            End With
            Return ConfirmChanges
        Catch ex As Exception
            Throw ex
        Finally
            mFrmConfirmDataChanges.Dispose()
            clonedDataSet = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sends only the changed rows, and the service's returned DataSet replaces the business
    ''' object's. Failures are reported here and not rethrown, so mDataSaved stays False.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            Dim Changes As dsAdjunctiveEligibility = New dsAdjunctiveEligibility
            ' Merge keeps each row's state, so the payload still carries added, modified and
            ' deleted rows; columns outside the typed schema are dropped.
            Changes.Merge(Me.mAdjunctiveEligibility.DataSet.GetChanges(), True, MissingSchemaAction.Ignore)
            mAdjunctiveEligibility.DataSet = SaveEligibilities(Changes)
            mDataSaved = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The typed changes are merged into a plain DataSet for the service call, and the reply is
    ''' merged back into a new typed DataSet that is returned.
    ''' </summary>
    Private Function SaveEligibilities(ByVal AdjEligibilityDataSet As dsAdjunctiveEligibility) As dsAdjunctiveEligibility
        Dim returnDataSet As System.Data.DataSet = New System.Data.DataSet()
        Dim ds As dsAdjunctiveEligibility = New dsAdjunctiveEligibility
        Try
            returnDataSet.Merge(AdjEligibilityDataSet)
            ds.Merge(WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveAdjunctiveEligibility(returnDataSet))
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Allows letters as Utilities.IsAlphaOnly defines them, Backspace, space and character code
    ''' 26; any other key is marked handled and never reaches the text.
    ''' </summary>
    Private Sub CheckName(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            e.Handled = Not (Utilities.IsAlphaOnly(AscW(e.KeyChar)) Or e.KeyChar = ControlChars.Back Or e.KeyChar = ChrW(Keys.Space) Or e.KeyChar = ChrW(26))
        Catch ex As Exception
            CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Enforces the limit of 25 active options in two modes. With AddOption, the grid row at
    ''' RowIndex is checked, and only when its Active cell is blank or 'N'; a refusal sets the cell
    ''' to 'N' and sets mUncheckActive4MaxCount. Without AddOption, Sender is the standard check box
    ''' just checked: a refusal unchecks it, otherwise Type is written.
    ''' </summary>
    Private Sub ValidateMaxCount4Active(ByVal AddOption As Boolean, Optional ByVal RowIndex As Integer = 0, Optional ByVal Sender As Object = Nothing, Optional ByVal Type As AdjEligibilityTypes = AdjEligibilityTypes.None)
        Dim DFCheckBoxCell As DataGridViewCheckBoxCell
        Try
            Dim mMSGReached As String = "The number of active adjunctive eligibility options is limited to 25. Please contact the help desk for assistance."
            If AddOption Then
                DFCheckBoxCell = DirectCast(Me.dgvAdditionalOptions.Rows(RowIndex).Cells(mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn.ColumnName), DataGridViewCheckBoxCell)
                ' The count is taken before this row turns 'Y', so with 24 active options the 25th
                ' check passes and a 26th is refused.
                If DFCheckBoxCell.Value Is System.DBNull.Value Or DFCheckBoxCell.Value = "N" Then
                    If ifReachedMaxActiveLimit() Then
                        ' The cell is forced back to 'N' and the edit refreshed, so the box shows
                        ' cleared at once.
                        MessageBox.Show(mMSGReached, "Maximum Active Items Count Reached", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        DirectCast(dgvAdditionalOptions.Rows(RowIndex).Cells(4), DataGridViewCheckBoxCell).Value = UnCheckedValue
                        dgvAdditionalOptions.RefreshEdit()
                        mUncheckActive4MaxCount = True ' These value is used as a flag to decide value during Cell End Edit
                    Else
                        mUncheckActive4MaxCount = False
                    End If
                End If
                ' Set for every grid click on Active, so UpdateRow always adjusts the value it
                ' reads.
                mActiveStatusChanged = True
            Else
                If ifReachedMaxActiveLimit() Then
                    MessageBox.Show(mMSGReached, "Maximum Active Items Count Reached", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Dim ActiveCheckbox As CheckBox = DirectCast(Sender, CheckBox)
                    ' Unchecking raises CheckedChanged again, and its unchecked branch writes the
                    ' option with Active 'N'.
                    ActiveCheckbox.Checked = False
                Else
                    UpdateStandardEligibilityOption(Type)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Counts rows with ACTIVE = 'Y' in a copy of the table, standard and additional alike. Returns
    ''' True at 25 or more and False otherwise. Deleted rows are left out because a DataView shows
    ''' current rows by default.
    ''' </summary>
    Private Function ifReachedMaxActiveLimit() As Boolean
        ifReachedMaxActiveLimit = Nothing
        Try
            Dim mTable As DataTable
            Dim dataview As DataView
            Dim Filter As String
            Dim sort As String
            With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
                mTable = .Copy
                dataview = mTable.DefaultView
                Filter = .ACTIVEColumn.ColumnName & " = '" & CheckedValue & "'"
                sort = .NAMEColumn.ColumnName & " " & "ASC"
                If Filter.Length > 0 Then
                    dataview.RowFilter = Filter
                End If
                If sort.Length > 0 Then
                    dataview.Sort = sort
                End If
                If dataview IsNot Nothing AndAlso dataview.Count >= 25 Then
                    ifReachedMaxActiveLimit = True
                    Exit Function
                End If
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Walks every grid row. Options referenced by contacts get a read-only row, a grey Name and a
    ''' disabled Delete; the rest get a white Name and an enabled Delete. Rows with a negative ID
    ''' keep their row-level read-only state. Nothing happens when the additional view is empty.
    ''' </summary>
    Private Sub DisableAssignedOptions()
        Dim DFButtonCell As New DataGridViewDisableButtonCell
        Dim AdjunctiveID As Integer
        Dim DGRow As DataGridViewRow
        If Me.AdditionalEligibilities.Count > 0 Then
            For Each DGRow In dgvAdditionalOptions.Rows
                AdjunctiveID = CInt(DGRow.Cells(0).Value)
                DFButtonCell = CType(DGRow.Cells("Delete"), DataGridViewDisableButtonCell)
                'Assigned EligibilitiesList
                If Not Me.mAssignedEligibilitiesList Is Nothing AndAlso Me.mAssignedEligibilitiesList.Contains(AdjunctiveID) Then
                    DGRow.ReadOnly = True
                    DGRow.Cells(3).ReadOnly = True
                    DGRow.Cells(2).Style.BackColor = System.Drawing.Color.Gainsboro
                    DFButtonCell.Enabled = False
                Else
                    If AdjunctiveID >= 0 Then
                        DGRow.ReadOnly = False
                    End If
                    DGRow.Cells(3).ReadOnly = False
                    DGRow.Cells(2).Style.BackColor = System.Drawing.Color.White
                    DFButtonCell.Enabled = True
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Matches DGVDelegate so DataBindingComplete can post it; it selects the Name cell of the
    ''' given row, makes it current and reapplies the locks.
    ''' </summary>
    Public Sub ReSelectDataGridViewRow(ByVal SelectedRowPosition As Int16)
        With dgvAdditionalOptions
            .Rows(CInt(SelectedRowPosition)).Cells(2).Selected = True
            .CurrentCell = Me.dgvAdditionalOptions(2, CInt(SelectedRowPosition))
            DisableAssignedOptions()
        End With
    End Sub
    ''' <summary>
    ''' Builds the ten columns by hand, and their order fixes the indexes used throughout: 0
    ''' ADJUNCTIVEID, 1 ADJUNCTIVETYPE, 2 NAME, 3 INDIVIDUALONLY, 4 ACTIVE, 5 to 8 audit columns, 9
    ''' Delete. Only Name, the two flags and Delete are visible.
    ''' </summary>
    Public Sub InitDataAdditionalGridView(ByVal DGView As DataGridView)
        With DGView
            .Width = 500
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .ReadOnly = False
        End With
        ' The columns are added while the grid has no new row: Mono gives the new row no cell of a column added after
        ' it, and then sizes the check box columns (AllCells) over it.
        DGView.AllowUserToAddRows = False
        With mAdjunctiveEligibility.DataSet.ADJUNCTIVEINCOMEELIGIBILITY
            DGView.Columns.Add(SetDGViewTextColumn(.ADJUNCTIVEIDColumn.ColumnName, 5, False))
            DGView.Columns.Add(SetDGViewTextColumn(.ADJUNCTIVETYPEColumn.ColumnName, 5, False))
            ' Names typed in the grid are limited to 20 characters.
            DGView.Columns.Add(SetDGViewTextColumn(.NAMEColumn.ColumnName, 288, True, 20, "Name"))
            DGView.Columns.Add(SetDGViewCheckBoxColumn(.INDIVIDUALONLYColumn.ColumnName, 270, True, 0, "For Individual Only"))
            DGView.Columns.Add(SetDGViewCheckBoxColumn(.ACTIVEColumn.ColumnName, 10, True, 5, "Active"))
            DGView.Columns.Add(SetDGViewTextColumn(.CREATEUSERIDColumn.ColumnName, 5, False))
            DGView.Columns.Add(SetDGViewTextColumn(.CREATEDTTMColumn.ColumnName, 5, False))
            DGView.Columns.Add(SetDGViewTextColumn(.MODIFYUSERIDColumn.ColumnName, 5, False))
            DGView.Columns.Add(SetDGViewTextColumn(.MODIFYDTTMColumn.ColumnName, 5, False))
            DGView.Columns.Add(SetDGViewButtonColumn("Delete", 10, True))
        End With
        DGView.AllowUserToAddRows = True
        DGView.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DGView.Columns(3).HeaderCell.Style.WrapMode = DataGridViewTriState.False
    End Sub
    ''' <summary>
    ''' Text column bound to, and named after, PropertyName, so cells can be looked up by data
    ''' column name. Header defaults to that name, and InputLen 0 means no length limit.
    ''' </summary>
    Private Function SetDGViewTextColumn(ByVal PropertyName As String, ByVal Width As Int16, ByVal Visible As Boolean, Optional ByVal InputLen As Int16 = 0, Optional ByVal Header As String = "") As DataGridViewTextBoxColumn
        SetDGViewTextColumn = New DataGridViewTextBoxColumn
        Try
            If Header.Trim = "" Then Header = PropertyName
            With SetDGViewTextColumn
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .Width = Width
                .Visible = Visible
                If InputLen > 0 Then
                    .MaxInputLength = InputLen
                End If
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Check box column that stores 'Y' and 'N', treats DBNull as indeterminate and shows a null
    ''' cell as unchecked; it sizes itself to all cells.
    ''' </summary>
    Private Function SetDGViewCheckBoxColumn(ByVal PropertyName As String, ByVal Width As Int16, ByVal Visible As Boolean, Optional ByVal InputLen As Int16 = 0, Optional ByVal Header As String = "") As DataGridViewCheckBoxColumn
        SetDGViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        Try
            If Header.Trim = "" Then Header = PropertyName
            With SetDGViewCheckBoxColumn
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .Width = Width
                .Visible = Visible
                .ThreeState = False
                .TrueValue = CheckedValue
                .FalseValue = UnCheckedValue
                .IndeterminateValue = System.DBNull.Value
                .DefaultCellStyle.NullValue = UnCheckedValue
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Delete column built from DataGridViewDisableButtonColumn so each cell's Enabled can be
    ''' switched. Every button shows the column text 'Delete', the header stays blank, and
    ''' MinimumWidth keeps auto-sizing from going under 49 pixels.
    ''' </summary>
    Private Function SetDGViewButtonColumn(ByVal PropertyName As String, ByVal Width As Int16, ByVal Visible As Boolean, Optional ByVal InputLen As Int16 = 0, Optional ByVal Header As String = "") As DataGridViewButtonColumn
        SetDGViewButtonColumn = New DataGridViewDisableButtonColumn
        Try
            If Header.Trim = "" Then Header = PropertyName
            With SetDGViewButtonColumn
                .DataPropertyName = PropertyName
                .HeaderText = ""
                .Name = PropertyName
                .Text = "Delete"
                .Width = Width
                .MinimumWidth = 49
                .Visible = Visible
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                .UseColumnTextForButtonValue = True
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Escape is caught before controls see it and turned into a Cancel click with AutoValidate
    ''' off, so pending Validating handlers cannot stop the form from closing. Returning True marks
    ''' the key consumed.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim ButtonCancel As Button = DirectCast(Me.CancelButton, Button)
        Dim intCCnum As Integer
        Dim intRCno As Integer
        If dgvAdditionalOptions.CurrentCell IsNot Nothing Then
            intCCnum = dgvAdditionalOptions.CurrentCell.ColumnIndex
            intRCno = dgvAdditionalOptions.CurrentCell.RowIndex
        End If
        Select Case keyData
            Case Keys.Escape
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
                ButtonCancel.PerformClick()
                ' AutoValidate goes back to Inherit right after the click, whether or not the form
                ' closed.
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Inherit
                Return True
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Same Escape handling for key events that reach the form itself; every key, Escape included,
    ''' is then passed to the base class.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Dim intCCnum As Integer
        Dim intRCno As Integer
        If dgvAdditionalOptions.CurrentCell IsNot Nothing Then
            intCCnum = dgvAdditionalOptions.CurrentCell.ColumnIndex
            intRCno = dgvAdditionalOptions.CurrentCell.RowIndex
        End If
        Dim ButtonCancel As Button = DirectCast(Me.CancelButton, Button)
        Select Case e.KeyData
            Case Keys.Escape
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
                ButtonCancel.PerformClick()
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Inherit
        End Select
        MyBase.OnKeyDown(e)
    End Sub

#Region " Properties and Delegates "
    '********************************************************************************
    'Property:          StandardEligibilities
    '
    'Parameters:        Get only
    '                   
    '
    'Returns:           DataView
    '
    'Description:       Returns DataView of standard eligibilities.
    '********************************************************************************
    Public Delegate Sub DGVDelegate(ByVal myArg1 As Int16)
    ''' <summary>
    ''' Standard options as a DataView from the business object, read by
    ''' DisplayStandardEligibilities.
    ''' </summary>
    Private ReadOnly Property StandardEligibilities() As DataView
        Get
            Return mAdjunctiveEligibility.StandardAdjunctiveEligibilities()
        End Get
    End Property
    '********************************************************************************
    'Property:          AdditionalEligibilities
    '
    'Parameters:        Get only
    '                   Sort criteria string
    '
    'Returns:           DataView
    '
    'Description:       Returns DataView of additional eligibilities.
    '********************************************************************************
    Private ReadOnly Property AdditionalEligibilities(Optional ByVal Sort As String = "") As DataView
        Get
            ' Sort is passed straight through; Initialize and DisableAssignedOptions use only the
            ' view's Count.
            Return mAdjunctiveEligibility.AdditionalAdjunctiveEligibilities(Sort)
        End Get
    End Property

#End Region
End Class
