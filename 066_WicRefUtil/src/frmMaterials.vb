' Lets the user edit a list of materials in a grid, filtered by the status chosen in a combo box
' and backed by a typed dataset. On load the form reads material XML from the participant service
' and wraps it in a Material object. It also fetches the IDs of materials in use, fills the status
' combo from local reference data, builds the grid columns by hand and binds a DataView filtered
' to the selected status. Cell edits go through UpdateRow into the Material object, while deletes
' mark dataset rows Deleted and hide their grid rows. Verify runs before a status switch and
' before a save; broken name rules make it throw, and the status handler then restores the
' previous selection. OK, and Yes on Cancel, send the dataset to the service and replace it with
' the reply.
Imports WIC.ServiceAgents
Imports WIC.Common.Mapping
Imports System.Windows.Forms
Imports System.Security.Principal
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Windows.Common
Imports WIC.Participant
Imports WIC.Security
Imports DRALENIA.BPDS
Imports System.IO
Imports Wic.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms.DataGridViewTextBoxColumn
Imports System.Windows.Forms.DataGridViewCheckBoxColumn
Imports System.Windows.Forms.DataGridViewTextBoxCell
Imports System.Windows.Forms.DataGridViewCheckBoxCell

Public Class frmMaterials

#Region " Constants "
    Private Const InitialWindowTitle As String = "Materials Given"
    ''' <summary>
    ''' These literals match the TrueValue and FalseValue given to the Active checkbox column in
    ''' SetDGViewCheckBoxColumn, so dataset values and checkbox states convert directly.
    ''' </summary>
    Private Const CheckedActiveStatus As String = "Y"
    Private Const UnCheckedActiveStatus As String = "N"

#End Region

#Region " Private Member Fields "

    Private mResourceManager As New ResourceManager()
    ''' <summary>
    ''' Used by DataBindingComplete to find and reselect the grid row whose ID cell equals this
    ''' value after the grid's list is reset.
    ''' </summary>
    Private mMaterialID As Integer
    ''' <summary>
    ''' All row updates and deletes go through this object, and the Materials property returns its
    ''' DataSet, so it must exist before any grid or dataset access.
    ''' </summary>
    Private mMaterial As Material
    Private mMaterials As dsMaterial
    Private mMaterialContact As MaterialContact
    Private mWicStatuses As New WicStatuses
    Private mIgnoreColsList As New ArrayList
    ''' <summary>
    ''' IDs of materials reported as in use, held as strings. Rows whose ID appears here get a
    ''' locked, grey name cell and a disabled Delete button.
    ''' </summary>
    Private mAssignedMaterialList As New List(Of String)
    ''' <summary>
    ''' Stays False until InitializeInterface finishes, so the first binding does not run the
    ''' per-row enabling logic in CellEnter or the reselect logic in DataBindingComplete.
    ''' </summary>
    Private mLoaded As Boolean = False
    Private mDataSaved As Boolean = False
    Private mDisposed As Boolean = False
    ''' <summary>
    ''' Row index recorded by CellEnter on every cell entry, even while mValidated blocks the rest
    ''' of that handler.
    ''' </summary>
    Private mCurrentRowIndex As Short = 0
    Private mValidatingRowIndex As Short = 0
    ''' <summary>
    ''' Trimmed name of the row last entered, captured only when the grid has more than its new-row
    ''' placeholder.
    ''' </summary>
    Private mCurrentRowValue As String = String.Empty
    Private mValueChanged As Boolean = False
    ''' <summary>
    ''' Set by a click on the Active checkbox so that UpdateRow flips the value it reads from the
    ''' cell. The cell is treated as still holding its value from before the click.
    ''' </summary>
    Private mActiveStatusChanged As Boolean = False
    ''' <summary>
    ''' While True, the Cancel button does nothing, closing the form is cancelled and CellEnter
    ''' skips its logic. SaveChanges resets it to False after a successful save.
    ''' </summary>
    Private mValidated As Boolean = False
    Private mAllCheckedFlag As String = String.Empty
    Private mSuspendEvents As Boolean
    ''' <summary>
    ''' Rules collected by Verify. A non-empty collection becomes a FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Set to True by Verify when it throws. It keeps the status handler from recording a new
    ''' index, and that handler's Finally clears it.
    ''' </summary>
    Private mValidation As Boolean = False
    ''' <summary>
    ''' Integer.MinValue is the sentinel for no status recorded yet. InitializeInterface overwrites
    ''' it with the first selected index.
    ''' </summary>
    Private mLastCategoryIndex As Integer = Integer.MinValue

#End Region

#Region " Properties "
    Public Property WicStatuses() As WicStatuses
        Get
            Return (Me.mWicStatuses)
        End Get
        Set(ByVal Value As WicStatuses)
            Me.mWicStatuses = Value
        End Set
    End Property
    ''' <summary>
    ''' Valid only after InitializeInterface has created mMaterial; before that mMaterial is Nothing
    ''' and reading this property fails.
    ''' </summary>
    Public ReadOnly Property Materials() As dsMaterial
        Get
            Return Me.mMaterial.DataSet
        End Get
    End Property
    Public Property MaterialID() As Integer
        Get
            Return Me.mMaterialID
        End Get

        Set(ByVal Value As Integer)
            Me.mMaterialID = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Builds the whole interface, then makes the grid read-only for staff without Update
    ''' permission on the Materials feature. The cursor is restored in Finally even when
    ''' initialization fails.
    ''' </summary>
    Private Sub frmMaterials_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        Me.Text = InitialWindowTitle

        Try
            Call Me.InitializeInterface()
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Materials) Then
                Me.dgvMaterials.ReadOnly = True
            End If
        Catch ex As Exception

            Call Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the status changes: it verifies the rows shown for the old status, then rebinds
    ''' the grid to the new one. If verification fails, the combo snaps back to the old status so
    ''' the user stays on the rows with errors.
    ''' </summary>
    Private Sub cboWicStatus_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Both subscriptions are removed while the handler works, so resetting SelectedIndex
            ' in the Catch block does not call this handler again.
            RemoveHandler cboWICStatus.SelectedValueChanged, AddressOf cboWicStatus_SelectedValueChanged
            RemoveHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged

            ' The first call only records the index. Later calls verify only when the index really
            ' moved, e.g. from 0 to 1; if Verify then throws, the Catch puts the combo back on 0.
            If mLastCategoryIndex = Integer.MinValue Then
                'first time
                mLastCategoryIndex = cboWICStatus.SelectedIndex
            ElseIf mLastCategoryIndex <> cboWICStatus.SelectedIndex Then
                Me.Verify()
            End If
            ' A failed Verify in SaveChanges can leave mValidation True. In that case this pass
            ' does not record the new index, and Finally clears the flag.
            If Not mValidation Then
                mLastCategoryIndex = cboWICStatus.SelectedIndex
            End If

            ' Rebinds the grid with a filter for the newly selected status and reapplies the
            ' in-use locks.
            Me.DisplayMaterials4WicStatus()


        Catch ex As Exception
            ' Reached when Verify throws. The combo returns to the last accepted status before the
            ' broken rules are shown.
            cboWICStatus.SelectedIndex = mLastCategoryIndex
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mValidation = False
            ' Re-attaches to both combo events, including SelectedValueChanged, whatever path the
            ' handler took.
            AddHandler cboWICStatus.SelectedValueChanged, AddressOf cboWicStatus_SelectedValueChanged
            AddHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged
        End Try


    End Sub

    ''' <summary>
    ''' Saves only when DataSetChanged finds real differences, then disposes the form. If the save
    ''' throws, Dispose is skipped, so the form stays open with the error shown.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            If Me.DataSetChanged Then
                Me.SaveChanges()
            End If

            Me.Dispose()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim ans As DialogResult

        Try
            ' Moving focus off the grid makes it finish any pending cell edit, so CellEndEdit can
            ' push the value through UpdateRow before DataSetChanged inspects the dataset.
            Me.cboWICStatus.Focus()
            If mValidated Then
                Exit Sub
            End If
            If Me.DataSetChanged Then
                Me.Cursor = Cursors.WaitCursor
                ans = MessageBox.Show("Do you want to save your changes?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' With Yes the changes are saved, and with No the form is marked disposed and
                ' disposed. When nothing changed, this handler does not close the form itself.
                Select Case ans
                    Case DialogResult.Cancel
                        Exit Sub
                    Case DialogResult.Yes
                        Me.SaveChanges()
                    Case DialogResult.No
                        mDisposed = True
                        Me.Dispose()
                End Select
            End If
        Catch ex As Exception
            ' Clearing DialogResult keeps a modal form open after a failed save, so the user can
            ' correct the rows.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Me.HandleException(ex, Me.Text)
        End Try


    End Sub

    ''' <summary>
    ''' Closing is refused while mValidated is True.
    ''' </summary>
    Private Sub frmMaterials_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor

        Try
            If mValidated Then
                e.Cancel = True
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#Region "DataGridView event handlers"

    ''' <summary>
    ''' Handles clicks on the Delete button column. Clicks on the header, the new-row placeholder, a
    ''' read-only grid or a disabled button are ignored. Otherwise the user must confirm, with No as
    ''' the default button, before the material is removed.
    ''' </summary>
    Private Sub dgvMaterials_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterials.CellClick

        Dim cell As New DataGridViewDisableButtonCell

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        cell = Me.dgvMaterials.Rows(e.RowIndex).Cells("Delete")
        If e.ColumnIndex = Me.dgvMaterials.Columns.Item("Delete").Index Then
            If Me.dgvMaterials.Rows(e.RowIndex).IsNewRow Then Exit Sub
            If Me.dgvMaterials.ReadOnly Then Exit Sub

            If cell.Enabled = False Then

                Exit Sub

            Else

                If MessageBox.Show("Are you sure you want to delete the selected material?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Exit Sub
                End If

                ' CellEnter is detached while rows are hidden and the current cell is cleared, so
                ' its enable and disable logic does not run on half-updated rows.
                RemoveHandler Me.dgvMaterials.CellEnter, AddressOf Me.dgvMaterials_CellEnter

                ' Reads the ID from the grid's current row, which the click has made current,
                ' through column 0, the hidden ID column.
                Dim DeleteRowId As Integer = _
                    Me.dgvMaterials.CurrentRow.Cells(0).Value

                ' A non-negative ID marks the dataset row Deleted through the Material object, and
                ' the row stays in the grid until hidden below. A negative ID only removes the
                ' grid row.
                If DeleteRowId >= 0 Then
                    mMaterial.DeleteMaterialRow(DeleteRowId)

                    ' the following step is a walk around for hiding the deleted rows
                    For rowIndex As Integer = 0 To dgvMaterials.Rows.Count - 1
                        Dim materialid As Integer = _
                            CType(Me.dgvMaterials.Rows(rowIndex).Cells(0).Value, Integer)

                        Dim dr As dsMaterial.MATERIALRow = Me.Materials.MATERIAL.FindByMATERIALID(materialid)

                        If dr IsNot Nothing AndAlso dr.RowState = DataRowState.Deleted Then
                            Me.dgvMaterials.CurrentCell = Nothing
                            Me.dgvMaterials.Rows(rowIndex).Visible = False
                        End If
                    Next

                    ' After the selection is cleared, the clicked row's Delete cell ends disabled
                    ' unless a row with a non-blank name remains selected.
                    dgvMaterials.ClearSelection()

                    If dgvMaterials.SelectedRows.Count > 0 Then
                        Dim newrow As DataGridViewRow = dgvMaterials.SelectedRows(0)
                        If newrow.Cells(Me.Materials.MATERIAL.NAMEColumn.ColumnName).Value.ToString.Trim <> "" Then
                            cell.Enabled = True
                        Else
                            cell.Enabled = False
                        End If
                    Else
                        cell.Enabled = False
                    End If
                Else
                    Me.dgvMaterials.Rows.RemoveAt(e.RowIndex)
                End If

                AddHandler Me.dgvMaterials.CellEnter, AddressOf Me.dgvMaterials_CellEnter

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets, per row, whether the Delete button is enabled and whether the Active checkbox can be
    ''' edited. In-use rows can toggle Active but cannot be deleted. Other rows can be deleted and
    ''' toggled only when their name is not blank. New rows always get an enabled Delete button,
    ''' though CellClick still ignores the grid's placeholder row.
    ''' </summary>
    Private Sub dgvMaterials_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterials.CellEnter
        Dim Row As DataGridViewRow = New DataGridViewRow
        Dim DeleteCell As DataGridViewDisableButtonCell = New DataGridViewDisableButtonCell

        ' The cell lookup and index tracking happen before the mValidated exit, so
        ' mCurrentRowIndex stays current even when the rest is skipped.
        DeleteCell = Me.dgvMaterials.Rows(e.RowIndex).Cells("Delete")
        mCurrentRowIndex = e.RowIndex

        If mValidated Then
            Exit Sub
        End If

        Row = Me.dgvMaterials.Rows(e.RowIndex)

        If mLoaded Then
            If Me.dgvMaterials.DataSource Is Nothing = False Then
                Dim MaterialId As Integer = Me.dgvMaterials.Rows(e.RowIndex).Cells(0).Value
                ' The in-use list holds strings, so the ID is compared in string form, e.g. 17 is
                ' looked up as "17".
                If Me.mAssignedMaterialList IsNot Nothing AndAlso Me.mAssignedMaterialList.Contains(MaterialId.ToString) Then
                    DeleteCell.Enabled = False
                    Me.dgvMaterials.Rows(e.RowIndex).Cells(3).ReadOnly = False
                Else
                    If ((Me.dgvMaterials.Rows(e.RowIndex).Cells(2).Value.ToString.Trim) <> "") Then
                        DeleteCell.Enabled = True
                        Me.dgvMaterials.Rows(e.RowIndex).Cells(3).ReadOnly = False
                    Else
                        DeleteCell.Enabled = False
                        Me.dgvMaterials.Rows(e.RowIndex).Cells(3).ReadOnly = True
                    End If
                End If
            End If

            ' Skipped when only the placeholder row exists.
            If dgvMaterials.Rows.Count > 1 Then
                mCurrentRowValue = Me.dgvMaterials.Rows(e.RowIndex).Cells(Materials.MATERIAL.NAMEColumn.ColumnName).Value.ToString.Trim
            End If

        End If

        ' The check covers both the grid's own placeholder row and a bound row whose DataRowView
        ' has not yet been committed to the table.
        If Me.dgvMaterials.Rows(e.RowIndex).IsNewRow OrElse _
        (Row.DataBoundItem Is Nothing = False AndAlso CType(Row.DataBoundItem, DataRowView).IsNew) Then
            DeleteCell.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Column 3 is the Active checkbox. A click on a row with a blank name (column 2) only shows an
    ''' error and leaves the dataset unchanged. Otherwise the flag is set so UpdateRow stores the
    ''' toggled value.
    ''' </summary>
    Private Sub dgvMaterials_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterials.CellContentClick
        If e.ColumnIndex = 3 AndAlso e.RowIndex > -1 Then ' Checkbox
            If Me.dgvMaterials.Rows(e.RowIndex).IsNewRow Then Exit Sub
            If Me.dgvMaterials.ReadOnly Then Exit Sub
            If String.IsNullOrEmpty(Me.dgvMaterials.Rows(e.RowIndex).Cells(2).Value.ToString) Then
                Dim ErrMsg As String = String.Empty
                ErrMsg = "An entry is required for the Name of the material."
                ' This error text is cleared by CellEndEdit the next time editing ends on this
                ' cell.
                Me.dgvMaterials.Item(e.ColumnIndex, e.RowIndex).ErrorText = ErrMsg
                MessageBox.Show(ErrMsg, "Empty Value Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                mActiveStatusChanged = True

                UpdateRow(e.RowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains no logic. UserAddedRow detaches and re-attaches it around its scrolling.
    ''' </summary>
    Private Sub dgvMaterials_CellValidating(ByVal sender As Object, _
        ByVal e As DataGridViewCellValidatingEventArgs) Handles dgvMaterials.CellValidating


    End Sub

    ''' <summary>
    ''' When editing ends, a cell that carries error text only has the text cleared, and the dataset
    ''' is not updated on that pass. Otherwise the row's values are written to the dataset through
    ''' UpdateRow.
    ''' </summary>
    Private Sub dgvMaterials_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterials.CellEndEdit
        Try
            If Me.dgvMaterials.Item(e.ColumnIndex, e.RowIndex).ErrorText <> String.Empty Then

                With Me.dgvMaterials.Item(e.ColumnIndex, e.RowIndex)
                    .ErrorText = String.Empty
                End With

            Else
                If e.RowIndex > -1 Then ' DataGridView has finished editing a cell
                    ' For the Active column, both the Name and Active cells are made editable
                    ' again before the row is written.
                    If e.ColumnIndex = 3 Then ' Checkbox
                        Dim materialid As Integer = Me.dgvMaterials.Rows(e.RowIndex).Cells(0).Value
                        If Me.mAssignedMaterialList IsNot Nothing AndAlso Me.mAssignedMaterialList.Contains(materialid) Then
                            Me.dgvMaterials.Rows(e.RowIndex).Cells(3).ReadOnly = False
                            Me.dgvMaterials.Rows(e.RowIndex).Cells(2).ReadOnly = False
                        Else
                            Me.dgvMaterials.Rows(e.RowIndex).Cells(3).ReadOnly = False
                            Me.dgvMaterials.Rows(e.RowIndex).Cells(2).ReadOnly = False
                        End If
                        UpdateRow(e.RowIndex)
                    Else
                        UpdateRow(e.RowIndex)
                    End If
                End If

            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' When the grid cannot convert a value in the Active column, it writes "N" into that cell.
    ''' Cancelling the event stops the grid's default error dialog for any column.
    ''' </summary>
    Private Sub dgvMaterials_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMaterials.DataError
        If e.ColumnIndex = 3 Then ' Checkbox
            Me.dgvMaterials.Rows(e.RowIndex).Cells(Materials.MATERIAL.ACTIVEColumn.ColumnName).Value = "N"
        End If

        e.Cancel = True ' Suppress error message, processing continues with .Value = "N", which is set above
    End Sub

    ''' <summary>
    ''' A new row takes the status currently filtered on and starts inactive, with its checkbox
    ''' locked until CellEnter sees a non-blank name. Its create and modify audit fields are set to
    ''' the current staff identity and the current time.
    ''' </summary>
    Private Sub dgvMaterials_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvMaterials.DefaultValuesNeeded
        'Set the WIC Status for the new record
        'Set all times to Now

        With Me.Materials.MATERIAL

            e.Row.Cells(.WICSTATUSColumn.ColumnName).Value = cboWICStatus.SelectedValue
            e.Row.Cells(.ACTIVEColumn.ColumnName).Value = UnCheckedActiveStatus
            e.Row.Cells(.ACTIVEColumn.ColumnName).ReadOnly = True

            e.Row.Cells(.CREATEUSERIDColumn.ColumnName).Value = ApplicationManager.CurrentStaffMember.Identity.Name
            e.Row.Cells(.CREATEDTTMColumn.ColumnName).Value = Now
            e.Row.Cells(.MODIFYUSERIDColumn.ColumnName).Value = ApplicationManager.CurrentStaffMember.Identity.Name
            e.Row.Cells(.MODIFYDTTMColumn.ColumnName).Value = Now
        End With

    End Sub

    ''' <summary>
    ''' Signature matches ReSelectDataGridViewRow so the reselect can be queued with BeginInvoke.
    ''' </summary>
    Delegate Sub DGVDelegate(ByVal myArg1 As Short)

    ''' <summary>
    ''' Selects the name cell of the given row and makes it current, then reapplies the in-use locks
    ''' that rebinding may have changed.
    ''' </summary>
    Public Sub ReSelectDataGridViewRow(ByVal SelectedRowPosition As Short)
        With Me.dgvMaterials
            .Rows(SelectedRowPosition).Cells(2).Selected = True
            .CurrentCell = Me.dgvMaterials(2, SelectedRowPosition)
            Me.DisableAssignedOptions()
        End With
    End Sub

    ''' <summary>
    ''' After a list reset once the form is loaded, tries to reselect the row for MaterialID. If the
    ''' dataset has no such material, the locks are reapplied and nothing stays selected. Every
    ''' binding completion also makes all columns non-sortable.
    ''' </summary>
    Private Sub dgvMaterials_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvMaterials.DataBindingComplete

        If mLoaded AndAlso Not String.IsNullOrEmpty(Me.MaterialID) AndAlso e.ListChangedType = System.ComponentModel.ListChangedType.Reset Then
            'returning from mile qualatia load material

            Dim materialRow As dsMaterial.MATERIALRow = Materials.MATERIAL.FindByMATERIALID(MaterialID)

            If materialRow IsNot Nothing Then
                ' allow to be called after this sub is exiting

                Dim rowPosition As Short = -1
                For Each gridRow As DataGridViewRow In Me.dgvMaterials.Rows
                    ' Skips the placeholder row and rows whose ID cell is DBNull before converting
                    ' the ID.
                    If Not gridRow.IsNewRow AndAlso Not IsDBNull(gridRow.Cells(0).Value) AndAlso CInt(gridRow.Cells(0).Value) = MaterialID Then
                        rowPosition = CShort(gridRow.Index)
                        Exit For
                    End If
                Next

                If rowPosition >= 0 Then
                    ' The reselect is queued on the grid's message loop rather than called
                    ' directly, so it runs after this binding event has finished.
                    Me.dgvMaterials.BeginInvoke(New DGVDelegate(AddressOf ReSelectDataGridViewRow), New Object() {rowPosition})
                End If

            Else

                With dgvMaterials
                    Me.DisableAssignedOptions()
                    .CurrentCell = Nothing
                    .ClearSelection()
                End With

            End If

        End If

        For Each column As DataGridViewColumn In dgvMaterials.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Scrolls so that the row the user just started is the first one shown. With 10 rows including
    ''' the placeholder, index 8 is shown first; with a single row, index 0 is shown.
    ''' </summary>
    Private Sub dgvMaterials_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvMaterials.UserAddedRow
        ' this is the best handler for the rows reorder upon adding
        ' it does not require any special processing of existing rows
        ' as well as cell updating loop and material object replacing
        ' the same style with CellEnter mechanism does not work, because the focus
        ' is not set there.
        Dim myGridView As CustomDataGridView = dgvMaterials
        RemoveHandler myGridView.CellValidating, AddressOf Me.dgvMaterials_CellValidating


        If myGridView.RowCount > 1 Then
            myGridView.FirstDisplayedScrollingRowIndex = myGridView.RowCount - 2
        Else
            myGridView.FirstDisplayedScrollingRowIndex = myGridView.RowCount - 1
        End If

        AddHandler myGridView.CellValidating, AddressOf Me.dgvMaterials_CellValidating
    End Sub

#End Region

#End Region

#Region " Methods "
    ''' <summary>
    ''' The order of steps matters. Handlers are detached so that filling the status combo does not
    ''' run the status handler. mMaterial must exist before the columns are built, because their
    ''' names come from its dataset. The columns must exist before the first binding, because
    ''' automatic column generation is turned off. The handlers, mLoaded and the starting status
    ''' index are set only at the end.
    ''' </summary>
    Private Sub InitializeInterface()
        Dim colIndex As Integer


        Try
            Me.Text = InitialWindowTitle
            Me.Icon = mResourceManager.GetIcon(4127)
            Me.HelpProvider1.HelpNamespace = CType(AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicRefUtil, HelpIntegration.MainExecutableModeEnum.Normal), String)
            Me.HelpProvider1.SetHelpKeyword(Me, "402900")
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Call Me.AddRemoveHandlers(False)

            mMaterial = New Material(GetMaterial)
            ' Fetched once here. Later changes to which materials are in use are not seen until
            ' the form is opened again.
            mAssignedMaterialList = Instance.ParticipantServicesAgent.GetMaterialIDsInUse()
            Call LoadWicStatuses()
            Call Me.InitDataGridView(dgvMaterials)

            Call DisplayMaterials4WicStatus()

            'Initialize the ignore columns collection
            With Materials.MATERIAL
                ' These audit columns are passed to the change viewer in ConfirmChanges, so
                ' differences only in who or when do not show there.
                mIgnoreColsList.Add(.CREATEUSERIDColumn.ColumnName)
                mIgnoreColsList.Add(.CREATEDTTMColumn.ColumnName)
                mIgnoreColsList.Add(.MODIFYUSERIDColumn.ColumnName)
                mIgnoreColsList.Add(.MODIFYDTTMColumn.ColumnName)
            End With

            Call Me.AddRemoveHandlers(True)

            Me.mLoaded = True
            Me.btnEdit.Visible = False

            For colIndex = 0 To dgvMaterials.Columns.Count - 1
                dgvMaterials.Columns(colIndex).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Stores the index the combo settled on, so the first user change is compared against
            ' it.
            mLastCategoryIndex = Me.cboWICStatus.SelectedIndex

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Attaches or detaches the handlers for the status combo's SelectedIndexChanged event and the
    ''' grid's CellEnter event. Any failure is rethrown to the caller.
    ''' </summary>
    Private Sub AddRemoveHandlers(ByVal Add As Boolean)
        Try
            If Add Then
                AddHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged
                With dgvMaterials
                    AddHandler .CellEnter, AddressOf Me.dgvMaterials_CellEnter
                End With
            Else
                RemoveHandler cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged
                With dgvMaterials
                    RemoveHandler .CellEnter, AddressOf Me.dgvMaterials_CellEnter
                End With
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills mWicStatuses from the local reference cache, then binds the combo to it with
    ''' Description shown and WicStatusCode as the value.
    ''' </summary>
    Private Sub LoadWicStatuses()
        ' This method is called from InitializeInterface Method

        Dim localData As New LocalReferenceData

        Try
            localData.GetData(LocalReferenceData.TableEnum.WicStatus, _
                              WicStatusMapping.GetMappings(), _
                              mWicStatuses, _
                              Nothing, False)

            ' A separate BindingContext gives the combo its own position on the status list, apart
            ' from any other control bound to the same list.
            Me.cboWICStatus.BindingContext = New BindingContext
            Me.cboWICStatus.DataSource = Me.WicStatuses
            Me.cboWICStatus.DisplayMember = "Description"
            Me.cboWICStatus.ValueMember = "WicStatusCode"

            Me.cboWICStatus.SelectedIndex = -1 ' Needed to assure active entry is selected!
            ' The first status in the list becomes the initial filter for the grid.
            Me.cboWICStatus.SelectedIndex = 0
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the material XML from the participant service and passes it to CheckForException
    ''' before parsing. The XML is then read into a new typed dataset.
    ''' </summary>
    Private Function GetMaterial() As dsMaterial
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetMaterial()
        Dim translator As New DataSetTranslator
        Dim stringReader As StringReader
        Dim MaterialDA As dsMaterial

        translator.CheckForException(xml)
        stringReader = New StringReader(xml)

        ' Read the DataSet in
        MaterialDA = New dsMaterial
        MaterialDA.ReadXml(stringReader)

        ' Accepting the changes marks every loaded row Unchanged, so GetChanges later returns only
        ' the user's edits.
        MaterialDA.AcceptChanges()
        Return MaterialDA
    End Function
    ''' <summary>
    ''' Filters the materials to the selected status and binds the result to the grid, with the Name
    ''' column frozen. It then locks in-use rows so their name and Delete button cannot be used.
    ''' With no status selected the filter is empty.
    ''' </summary>
    Private Sub DisplayMaterials4WicStatus()
        Dim WicStatusCode As String = String.Empty
        Dim cell As DataGridViewDisableButtonCell = New DataGridViewDisableButtonCell
        Dim row As DataGridViewRow
        Dim materialId As Integer

        If Me.cboWICStatus.SelectedIndex > -1 Then
            ' E.g. a selected value X gives the filter expression <status column name> = 'X'.
            WicStatusCode = Materials.MATERIAL.WICSTATUSColumn.ColumnName & " = '" & cboWICStatus.SelectedValue & "'"
        End If

        Dim dtview As DataView = Me.mMaterial.Materials(WicStatusCode, "")

        ' Runs against the rows bound before the new DataSource is set.
        Me.DisableAssignedOptions()

        With Me.dgvMaterials
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
            .DataSource = dtview
            Dim column As DataGridViewColumn = _
                .Columns(Materials.MATERIAL.NAMEColumn.ColumnName)
            .Columns(column.Name).Frozen = True
            .Refresh()
        End With

        ' The count is taken on the whole underlying table, so the loop runs whenever any material
        ' exists, even when the filter matches none.
        dtview = Me.mMaterial.Materials(WicStatusCode, "")
        If dtview.Table.Rows.Count > 0 Then
            For Each row In Me.dgvMaterials.Rows
                materialId = CType(row.Cells(0).Value, Integer)
                cell = row.Cells("Delete")
                ' Here an in-use row keeps its Active checkbox editable while the row and name are
                ' locked and greyed, and every other row is fully unlocked.
                If mAssignedMaterialList IsNot Nothing AndAlso mAssignedMaterialList.Contains(materialId) Then
                    row.ReadOnly = True
                    row.Cells(3).ReadOnly = False
                    row.Cells(2).Style.BackColor = Color.Gainsboro
                    cell.Enabled = False
                Else

                    row.ReadOnly = False
                    row.Cells(3).ReadOnly = False
                    row.Cells(2).Style.BackColor = Color.White
                    cell.Enabled = True

                End If

            Next row
            mAllCheckedFlag = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Wraps the material-contact dataset from GetMaterialContact in a MaterialContact object held
    ''' in mMaterialContact.
    ''' </summary>
    Private Sub LoadMaterialContacts()

        Try

            mMaterialContact = New MaterialContact(Me.GetMaterialContact)

        Catch exc As Exception

            Throw exc

        End Try

    End Sub
    ''' <summary>
    ''' Follows the same read pattern as GetMaterial, using the service's material-contact XML and
    ''' the dsMaterialContact typed dataset.
    ''' </summary>
    Private Function GetMaterialContact() As dsMaterialContact
        Dim xmlString As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetMaterialContact()
        Dim translator As New DataSetTranslator
        Dim stringReader As StringReader
        Dim MaterialContactDs As dsMaterialContact

        translator.CheckForException(xmlString)
        stringReader = New StringReader(xmlString)

        ' Read the DataSet in
        MaterialContactDs = New dsMaterialContact
        MaterialContactDs.ReadXml(stringReader)
        Return MaterialContactDs


    End Function
    ''' <summary>
    ''' Copies one grid row into the dataset through UpdateMaterialRow, matching on the ID in column
    ''' 0; if no dataset row has that ID, nothing is written. The status comes from the combo, the
    ''' name from the Name cell and the active flag from the checkbox cell. The modifying user is
    ''' the current staff identity.
    ''' </summary>
    Private Sub UpdateRow(ByVal RowIndex As Integer)
        Dim ModUser As String = ApplicationManager.CurrentStaffMember.Identity.Name
        Dim WicStatus As String = String.Empty
        Dim Name As String = String.Empty
        Dim ActiveIndicator As String = String.Empty
        Dim Dr As dsMaterial.MATERIALRow
        Dim ActiveCell As DataGridViewCheckBoxCell
        Dim MaterialID As Integer


        Try
            Dr = Materials.MATERIAL.FindByMATERIALID(Me.dgvMaterials.Rows(RowIndex).Cells(0).Value)
            If Dr Is Nothing = False Then
                MaterialID = Dr.MATERIALID
                WicStatus = CStr(Me.cboWICStatus.SelectedValue)
                With Me.dgvMaterials.Rows(RowIndex)
                    Name = Convert.ToString(.Cells(Materials.MATERIAL.NAMEColumn.ColumnName).Value)
                    ActiveCell = .Cells(Materials.MATERIAL.ACTIVEColumn.ColumnName)
                    ' A DBNull checkbox value is passed on as Nothing.
                    If ActiveCell.Value Is DBNull.Value Then
                        ActiveIndicator = Nothing
                    Else
                        ActiveIndicator = ActiveCell.Value
                        If mActiveStatusChanged = True Then
                            ' E.g. a cell holding "Y" is stored as "N". Any value other than "Y"
                            ' is stored as "Y".
                            Select Case ActiveIndicator
                                Case CheckedActiveStatus
                                    ActiveIndicator = UnCheckedActiveStatus
                                Case Else
                                    ActiveIndicator = CheckedActiveStatus
                            End Select
                            mActiveStatusChanged = False
                        End If
                    End If

                End With

                mMaterial.UpdateMaterialRow(MaterialID, _
                                            WicStatus, _
                                            Name, _
                                            ActiveIndicator, _
                                            ModUser)

            End If

        Catch exc As Exception
            Throw exc
        Finally
            ' The flag is cleared even when the update throws, so a later edit does not flip the
            ' value by mistake.
            mActiveStatusChanged = False
        End Try
    End Sub

    ''' <summary>
    ''' True only when the dataset has pending changes and CheckDatasetChangesInDetail finds a real
    ''' difference among them.
    ''' </summary>
    Private Function DataSetChanged() As Boolean
        Dim TmpDs As DataSet
        Try

            TmpDs = Materials.GetChanges
            If Not IsNothing(TmpDs) AndAlso CheckDatasetChangesInDetail() Then
                ' compare the changes in detail
                'Return True if there are real differences
                Return True
            Else
                'Not changes at all
                Return False
            End If

        Catch exc As Exception

            Throw exc

        End Try
    End Function
    ''' <summary>
    ''' Any added or deleted row counts as a change straight away. A modified row counts only when
    ''' its trimmed Name or Active value differs between the original and current versions. So
    ''' "Paper " edited to "Paper", or changes only to audit columns, count as no change.
    ''' </summary>
    Private Function CheckDatasetChangesInDetail() As Boolean
        Try
            Dim DetailChanged As Boolean = False
            Dim TmpDs As DataSet
            TmpDs = Materials.GetChanges

            'Check Material
            With TmpDs.Tables(Materials.MATERIAL.TableName)
                For Each row As DataRow In .Rows
                    Dim MaterialID As String
                    Dim ActiveOld As String
                    Dim ActiveCurrent As String
                    Dim NameOld As String
                    Dim NameCurrent As String

                    If row.RowState = DataRowState.Added Then
                        MaterialID = row(Materials.MATERIAL.MATERIALIDColumn.ColumnName, DataRowVersion.Current).ToString
                        NameCurrent = row(Materials.MATERIAL.NAMEColumn.ColumnName, DataRowVersion.Current).ToString
                        DetailChanged = True
                        Exit For
                    ElseIf row.RowState = DataRowState.Deleted Then
                        DetailChanged = True
                        Exit For
                    ElseIf row.RowState = DataRowState.Modified Then
                        NameOld = row(Materials.MATERIAL.NAMEColumn.ColumnName, DataRowVersion.Original).ToString
                        NameCurrent = row(Materials.MATERIAL.NAMEColumn.ColumnName, DataRowVersion.Current).ToString
                        ActiveOld = row(Materials.MATERIAL.ACTIVEColumn.ColumnName, DataRowVersion.Original).ToString
                        ActiveCurrent = row(Materials.MATERIAL.ACTIVEColumn.ColumnName, DataRowVersion.Current).ToString
                        If Not NameOld.ToString.Trim.Equals(NameCurrent.ToString.Trim) Then
                            DetailChanged = True
                            Exit For
                        End If
                        If Not ActiveOld.ToString.Trim.Equals(ActiveCurrent.ToString.Trim) Then
                            DetailChanged = True
                            Exit For
                        End If
                    End If
                Next
            End With

            Return DetailChanged
        Catch exc As Exception
            Throw exc
        End Try
    End Function
    ''' <summary>
    ''' Copies the pending changes into a plain DataSet and shows them in the change viewer, which
    ''' is told the table, the ID column, the column that names added and deleted rows, and the
    ''' columns to ignore. It returns the viewer's dialog result. The viewer is disposed in Finally
    ''' after the dialog closes.
    ''' </summary>
    Private Function ConfirmChanges() As DialogResult

        Dim MyDataSets As DataSet
        Dim MyChangesDisplay As frmViewDataSetChanges = New frmViewDataSetChanges

        MyDataSets = New DataSet()
        Try

            Try
                MyDataSets.Merge(Me.Materials.GetChanges)

                With MyChangesDisplay
                    .UpdatedDataSet = MyDataSets
                    ' Pass to the pop-up the required parameters
                    .TableName = Me.Materials.MATERIAL.TableName
                    .IDColumnName = Me.Materials.MATERIAL.MATERIALIDColumn.ColumnName
                    .AddDelColumnName = Me.Materials.MATERIAL.NAMEColumn.ColumnName
                    .IgnoreColumns = mIgnoreColsList
                    Return .ShowDialog()
                End With
            Catch exc As Exception
                Throw exc
            End Try
        Finally
            MyChangesDisplay.Dispose()
            MyDataSets = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Verify runs first, so a broken rule throws before anything is sent. After a successful save
    ''' the dataset is replaced by the service's reply, and the flags are reset.
    ''' </summary>
    Private Sub SaveChanges()
        Dim MaterialDS As dsMaterial

        Try
            Me.Verify()

            MaterialDS = New dsMaterial
            MaterialDS.Merge(Materials.GetChanges, True, MissingSchemaAction.Ignore)
            mMaterial.DataSet = SaveMaterial(Materials)

            mDataSaved = True
            mValidated = False

        Catch exc As Exception
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sends the given dataset to the participant service and merges the reply into a new typed
    ''' dsMaterial, which the caller installs as the form's data.
    ''' </summary>
    Private Function SaveMaterial(ByVal MaterialDataset As dsMaterial) As dsMaterial
        Dim tempDatasetWrapper As New System.Data.DataSet
        Dim savedMaterialDS As New dsMaterial

        Try
            'must merge the typed dataset into a normal dataset because of serialization issue
            tempDatasetWrapper.Merge(MaterialDataset)
            savedMaterialDS.Merge(WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveMaterial(tempDatasetWrapper))
        Catch ex As Exception
            Throw ex
        End Try

        Return (savedMaterialDS)

    End Function
    ''' <summary>
    ''' Releases the form's references, leaving mMaterial and the lists Nothing. After this call the
    ''' Materials property and grid handlers that use them cannot work.
    ''' </summary>
    Private Sub DisposeObjects()
        mResourceManager = Nothing
        mWicStatuses = Nothing
        mMaterial = Nothing
        mMaterials = Nothing
        mIgnoreColsList = Nothing
        mAssignedMaterialList = Nothing

        mDisposed = True
    End Sub
    ''' <summary>
    ''' Applies the in-use locks to every grid row when the in-use list is not empty. In-use rows
    ''' lock the Name and Active cells, are greyed and get a disabled Delete button, which is
    ''' stricter than DisplayMaterials4WicStatus. Other rows have their cells unlocked, but the
    ''' row-level lock is lifted only for a non-negative ID.
    ''' </summary>
    Private Sub DisableAssignedOptions()

        Dim materialId As Integer
        Dim row As DataGridViewRow
        Dim cell As DataGridViewDisableButtonCell = New DataGridViewDisableButtonCell
        If mAssignedMaterialList.Count > 0 Then
            For Each row In dgvMaterials.Rows
                materialId = CType(row.Cells(0).Value, Integer)
                cell = row.Cells("Delete")
                If Me.mAssignedMaterialList IsNot Nothing AndAlso Me.mAssignedMaterialList.Contains(materialId) Then
                    row.ReadOnly = True
                    row.Cells(3).ReadOnly = True
                    row.Cells(2).ReadOnly = True
                    row.Cells(2).Style.BackColor = Color.Gainsboro
                    cell.Enabled = False
                Else
                    If materialId >= 0 Then
                        row.ReadOnly = False
                    End If
                    row.Cells(3).ReadOnly = False
                    row.Cells(2).ReadOnly = False
                    row.Cells(2).Style.BackColor = Color.White
                    cell.Enabled = True
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Builds the grid's fixed columns. Other code depends on their positions: column 0 is the
    ''' hidden ID, column 2 is the Name (up to 50 characters) and column 3 is the Active checkbox.
    ''' The status and audit columns are hidden.
    ''' </summary>
    Public Sub InitDataGridView(ByVal DGView As DataGridView)
        ' This method is called from InitializeInterface for Material's DataGridView

        With DGView
            .Width = 561
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .ReadOnly = False
        End With

        With Materials.MATERIAL

            DGView.Columns.Add(SetDGViewTextColumn(.MATERIALIDColumn.ColumnName, 0, False))
            DGView.Columns.Add(SetDGViewTextColumn(.WICSTATUSColumn.ColumnName, 0, False))

            DGView.Columns.Add(SetDGViewTextColumn(.NAMEColumn.ColumnName, 448, True, _
                50, "Description"))

            DGView.Columns.Add(SetDGViewCheckBoxColumn(.ACTIVEColumn.ColumnName, 10, True, _
                0, "Active"))

            DGView.Columns.Add(SetDGViewTextColumn(.CREATEUSERIDColumn.ColumnName, 0, False))
            DGView.Columns.Add(SetDGViewTextColumn(.CREATEDTTMColumn.ColumnName, 0, False))
            DGView.Columns.Add(SetDGViewTextColumn(.MODIFYUSERIDColumn.ColumnName, 0, False))
            DGView.Columns.Add(SetDGViewTextColumn(.MODIFYDTTMColumn.ColumnName, 0, False))

        End With

        ' The Delete button column comes last. The handlers look it up by its name, "Delete".
        DGView.Columns.Add(SetDGViewButtonColumn("Delete", 10, True))

    End Sub
    ''' <summary>
    ''' Every row shows the fixed caption "Delete" through UseColumnTextForButtonValue, in a column
    ''' with an empty header and a minimum width of 49.
    ''' </summary>
    Private Function SetDGViewButtonColumn(ByVal PropertyName As String, _
        ByVal Width As Short, ByVal Visible As Boolean, _
        Optional ByVal InputLen As Short = 0, _
        Optional ByVal Header As String = "") As DataGridViewButtonColumn
        Dim Clmn As New DataGridViewDisableButtonColumn

        Try
            If Header.Trim = "" Then
                Header = PropertyName
            End If


            With Clmn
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

        Return Clmn
    End Function

    ''' <summary>
    ''' Creates a bound text column whose header defaults to the property name. A maximum input
    ''' length is set only when InputLen is positive.
    ''' </summary>
    Private Function SetDGViewTextColumn(ByVal PropertyName As String, _
    ByVal Width As Short, ByVal Visible As Boolean, _
    Optional ByVal InputLen As Short = 0, _
    Optional ByVal Header As String = "") As DataGridViewTextBoxColumn
        Dim Clmn As New DataGridViewTextBoxColumn

        Try
            If Header.Trim = "" Then
                Header = PropertyName
            End If


            With Clmn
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

        Return Clmn
    End Function
    ''' <summary>
    ''' Stores the checkbox state as "Y" or "N" in the bound column. A null value is displayed as
    ''' "N", so it appears unchecked, and DBNull counts as indeterminate even though three-state
    ''' mode is off.
    ''' </summary>
    Private Function SetDGViewCheckBoxColumn(ByVal PropertyName As String, _
        ByVal Width As Short, ByVal Visible As Boolean, _
        Optional ByVal InputLen As Short = 0, _
        Optional ByVal Header As String = "") As DataGridViewCheckBoxColumn
        Dim Clmn As New DataGridViewCheckBoxColumn

        Try
            If Header.Trim = "" Then
                Header = PropertyName
            End If


            With Clmn
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .Width = Width
                .Visible = Visible
                .ThreeState = False
                .TrueValue = "Y"
                .FalseValue = "N"
                .IndeterminateValue = DBNull.Value
                .DefaultCellStyle.NullValue = "N"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With
        Catch ex As Exception
            Throw ex
        End Try

        Return Clmn

    End Function
    ''' <summary>
    ''' Escape clicks the Cancel button with automatic validation off, so the control that has focus
    ''' cannot block the click. Validation is restored afterward, and returning True consumes the
    ''' key. Every other key goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim buttonCancel As Button = CType(Me.CancelButton, Button)
        Dim ek As Keys


        ek = keyData
        ' Escape should always just "Click" the Cancel Button
        If ek = Keys.Escape Then
            Me.AutoValidate = AutoValidate.Disable

            buttonCancel.PerformClick()

            Me.AutoValidate = AutoValidate.Inherit
            Return True
        End If

        ' Let the base handle everything else
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Gives Escape the same Cancel handling when it arrives as a key-down event. The base handler
    ''' still runs afterward.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim buttonCancel As Button = CType(Me.CancelButton, Button)
        Dim ek As Keys

        ek = e.KeyData

        If ek = Keys.Escape Then
            Me.AutoValidate = AutoValidate.Disable
            buttonCancel.PerformClick()
            Me.AutoValidate = AutoValidate.Inherit

        End If

        MyBase.OnKeyDown(e)
    End Sub
    ''' <summary>
    ''' Checks the grid's name column (index 2). Every row except the last must have a name, and no
    ''' name may repeat an earlier row's name, ignoring case. Each break adds a fatal rule. E.g.
    ''' "Paper", "PAPER", "paper" gives two rules for the third row and one for the second, three in
    ''' all.
    ''' </summary>
    Private Sub Verify()
        Dim row As Integer = 0
        Dim nextRow As Integer = 0

        Try

            ' Rules from a previous run are cleared, so only the current grid contents are
            ' reported.
            mBrokenRules.Clear()

            ClearHalo()

            Dim materialEmpty As Boolean = False
            For row = 0 To Me.dgvMaterials.Rows.Count - 1
                If String.IsNullOrEmpty(Convert.ToString(Me.dgvMaterials.Rows(row).Cells(2).Value)) And row <> Me.dgvMaterials.Rows.Count - 1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, _
                        "An entry is required for the Name of the material.", _
                        "", _
                        "dgvMaterials")

                End If
                If Not String.IsNullOrEmpty(Convert.ToString(Me.dgvMaterials.Rows(row).Cells(2).Value)) Then
                    For nextRow = 0 To row - 1
                        If Me.dgvMaterials.Rows(row).Cells(2).Value.ToString.ToUpper = Me.dgvMaterials.Rows(nextRow).Cells(2).Value.ToString.ToUpper Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, _
                                Me.dgvMaterials.Rows(row).Cells(2).Value.ToString & ": The Name entered for the material already exists. Please enter a different value.", _
                                "", _
                                "dgvMaterials")
                        End If
                    Next
                End If
            Next


        Catch exc As Exception
            ' An unexpected error becomes a fatal rule with its message, so the Finally below
            ' still reports it as a verification failure.
            mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, _
            exc.Message, "", "")


        Finally

            ' Throwing from Finally makes any broken rule, from either source, surface as one
            ' FormVerificationException. mValidation is set first so the status handler does not
            ' record the new index.
            If Me.mBrokenRules.Count > 0 Then
                Me.mValidation = True
                Throw New FormVerificationException(Me.mBrokenRules)
            End If

        End Try

    End Sub

#End Region
End Class
