' Step one of a geographic area wizard: the user picks standard zip/county mode or custom mode,
' and in custom mode edits a grid of custom areas bound to the CustomAreas table of the dataset
' given through DSVendorGeographicalAreas. Load sets the radio button from GeographicAreaMode,
' then builds and binds the grid; radio changes update the mode, and UpdateControls shows or hides
' the grid and sets the parent form's btnNext and btnBack. Grid edits do not remove saved rows;
' they write a code into the Flag column ("I" from UserAddedRow, "U" from edits, "D" from deletes,
' " " left untouched) and set HasChanges. The dataset and mode must be set before Load, the
' control needs a parent form holding btnNext and btnBack, and BeingRefreshed makes most grid
' handlers return early.
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Vendor
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.Shared
Public Class ctlGeographicAreaWizardStep1

    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Read by UpdateControls and SetGeographicAreaMode; rad_CheckedChanged sets it to Custom when
    ''' radCustom is checked and to Standard otherwise.
    ''' </summary>
    Private mGeographicAreaMode As VendorGeographicAreaMode
    ''' <summary>
    ''' Must be set before Load, because ConfigureCustomAreasDataGrid reads its CustomAreas table
    ''' and binds the grid to it.
    ''' </summary>
    Private mdsVendorGeographicalAreas As dsVendorGeographicalAreas
    ''' <summary>
    ''' Set to True by radio changes, additions, deletions and edits; Load sets it back to False
    ''' because checking a radio button during Load also sets it.
    ''' </summary>
    Private mHasChanges As Boolean = False
    ''' <summary>
    ''' Only CellValidating reads this; while True, it skips the duplicate-name check.
    ''' </summary>
    Private mBeingRemoved As Boolean = False
    ''' <summary>
    ''' While True, CellClick, CurrentCellDirtyStateChanged and CellValidating return at once, and
    ''' CellEndEdit returns after committing the row but before it sets any flag.
    ''' </summary>
    Private mBeingRefreshed As Boolean = False
    ''' <summary>
    ''' Created only in ConfigureCustomAreasDataGrid, so RefreshData called before Load finds it
    ''' Nothing.
    ''' </summary>
    Private mbindingSource As BindingSource
    Public Property BeingRefreshed() As Boolean
        Get
            Return mBeingRefreshed
        End Get
        Set(ByVal value As Boolean)
            mBeingRefreshed = value
        End Set
    End Property
    Public Property BeingRemoved() As Boolean
        Get
            Return mBeingRemoved
        End Get
        Set(ByVal Value As Boolean)
            mBeingRemoved = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return mHasChanges
        End Get
        Set(ByVal Value As Boolean)
            mHasChanges = Value
        End Set
    End Property
    Public Property GeographicAreaMode() As VendorGeographicAreaMode
        Get
            Return mGeographicAreaMode
        End Get
        Set(ByVal Value As VendorGeographicAreaMode)
            mGeographicAreaMode = Value
        End Set
    End Property

    Public Property DSVendorGeographicalAreas() As dsVendorGeographicalAreas
        Get
            Return mdsVendorGeographicalAreas
        End Get
        Set(ByVal Value As dsVendorGeographicalAreas)
            mdsVendorGeographicalAreas = Value
        End Set
    End Property


    ''' <summary>
    ''' In custom mode, puts the current cell in column 2 (Description, by the order columns are
    ''' added) of the first visible row, so rows hidden by a delete are skipped.
    ''' </summary>
    Private Sub UpdateControls()
        Try
            If mGeographicAreaMode = VendorGeographicAreaMode.Custom Then

                dgvGeographicAreas.Enabled = True
                dgvGeographicAreas.Visible = True
                grpGeographicAreas.Enabled = True
                If dgvGeographicAreas.Rows.GetRowCount(DataGridViewElementStates.Visible) > 0 Then
                    dgvGeographicAreas.CurrentCell = dgvGeographicAreas.Item(2, dgvGeographicAreas.Rows.GetFirstRow(DataGridViewElementStates.Visible))

                End If
                Me.ParentForm.Controls("btnNext").Text = "&Next >"
                ' The last grid row is the blank new row while AllowUserToAddRows is on. With 3
                ' data rows RowCount is 4, so Next is enabled only when the current row index is 0
                ' to 2.
                If Not dgvGeographicAreas Is Nothing AndAlso Not dgvGeographicAreas.CurrentRow Is Nothing AndAlso dgvGeographicAreas.CurrentRow.Index < dgvGeographicAreas.RowCount - 1 Then
                    Me.ParentForm.Controls("btnNext").Enabled = True
                Else
                    Me.ParentForm.Controls("btnNext").Enabled = False
                End If
            Else


                ' Standard mode needs no area list, so the grid is hidden and the Next button
                ' becomes Finish, always enabled.
                dgvGeographicAreas.Enabled = False
                dgvGeographicAreas.Visible = False
                grpGeographicAreas.Enabled = False
                Me.ParentForm.Controls("btnNext").Text = "&Finish"
                Me.ParentForm.Controls("btnNext").Enabled = True
            End If
            ' In both modes Back is hidden and disabled, since this is the first step.
            Me.ParentForm.Controls("btnBack").Visible = False
            Me.ParentForm.Controls("btnBack").Enabled = False

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Any mode other than Standard checks radCustom. Setting Checked raises CheckedChanged, which
    ''' runs rad_CheckedChanged; nothing is raised if that button is already checked.
    ''' </summary>
    Private Sub SetGeographicAreaMode()
        Try
            'if custom then check the custom button
            'else check the zip/county button
            If mGeographicAreaMode = VendorGeographicAreaMode.Standard Then
                radZipCounty.Checked = True

            Else
                radCustom.Checked = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Called only from Load; a second call would add each column again. The Delete button column
    ''' is named "Delete", which CellClick looks up by name.
    ''' </summary>
    Private Sub ConfigureCustomAreasDataGrid()
        Try
            Dim dtCustomArea As dsVendorGeographicalAreas.CustomAreasDataTable = mdsVendorGeographicalAreas.CustomAreas
            ' The columns are added while the grid has no new row: Mono gives the new row no cell of a column added after
            ' it, and then sizes the check box column (AllCells) over it.
            dgvGeographicAreas.AllowUserToAddRows = False

            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewTextColumn(dtCustomArea.AREAIDColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewTextColumn(dtCustomArea.NAMEColumn.ColumnName, 50, True, 50, "Area Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewTextColumn(dtCustomArea.DESCRIPTIONColumn.ColumnName, 50, True, 50, "Description", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))

            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewCheckBoxColumn(dtCustomArea.ACTIVEColumn.ColumnName, 15, True, 50, "Active"))
            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewTextColumn(dtCustomArea.FlagColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvGeographicAreas.Columns.Add(WIC.Windows.Common.GuiUtils.SetDGViewButtonColumn("Delete", 20, True, 0, ""))
            ' New rows are allowed again only after every column exists, as the comment above
            ' requires.
            dgvGeographicAreas.AllowUserToAddRows = True
            ' The grid shows the dataset's CustomAreas member through this binding source, which
            ' RefreshData resets later.
            mbindingSource = New BindingSource(mdsVendorGeographicalAreas, "CustomAreas")
            dgvGeographicAreas.DataSource = mbindingSource

            'Setup the dataGridViews data bindings
            dgvGeographicAreas.DataBindings.DefaultDataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
            dgvGeographicAreas.Refresh()
            dtCustomArea = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' ResetBindings(False) makes bound controls reread every item's values while keeping the
    ''' column schema, e.g. after the dataset was filled elsewhere.
    ''' </summary>
    Public Sub RefreshData()
        Try
            mbindingSource.ResetBindings(False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only a row with a non-null AREAID can be deleted. The area is first checked against every
    ''' vendor's areas from the service, and the row must be found by key and confirmed by the user.
    ''' </summary>
    Private Sub DeleteCurrentRow()
        Try
            Dim rowDelete As dsVendorGeographicalAreas.CustomAreasRow = Nothing
            Dim vendorCustomAreaID As Integer

            If Not dgvGeographicAreas.CurrentRow Is Nothing AndAlso _
             Not IsDBNull(dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value) Then
                vendorCustomAreaID = CInt(dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value)

                If VendorGeographicalAreas.IsAreaIDInUse(WIC.ServiceAgents.Instance.VendorServicesAgent.GetAllVendorsWithAreas(-1), vendorCustomAreaID) Then
                    MsgBox("The geographic area is in use and cannot be deleted.", MsgBoxStyle.Information, "Geographic Areas Wizard, Step 1")
                Else
                    rowDelete = mdsVendorGeographicalAreas.CustomAreas.FindByAREAID(vendorCustomAreaID)
                    If Not rowDelete Is Nothing Then
                        If MsgBox("Are you sure you want to delete the selected Geographic Area?", MsgBoxStyle.YesNo, "Delete Row") = MsgBoxResult.Yes Then

                            mHasChanges = True
                            ' Index and row are taken now, because clearing the current cell below
                            ' leaves CurrentRow empty.
                            Dim currentRowIndex As Integer = dgvGeographicAreas.CurrentRow.Index
                            Dim currentRow As DataGridViewRow = dgvGeographicAreas.Rows(currentRowIndex)
                            ' A row flagged "I" was added in this session, so deleting it resets
                            ' the flag to " " and takes it out of its table instead of flagging it "D" (Mono refuses to
                            ' hide the row at the currency manager's position, which a row added alone always is).
                            If dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = "I" Then
                                dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = " "
                                dgvGeographicAreas.CurrentCell = Nothing
                                CType(currentRow.DataBoundItem, System.Data.DataRowView).Delete()
                            ElseIf Not currentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value Is Nothing Then
                                dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = "D"
                                dgvGeographicAreas.CurrentCell = Nothing
                                currentRow.Visible = False
                            End If


                            ' With no current cell there is no selected area to continue with, so
                            ' Next is disabled until another cell is entered.
                            If dgvGeographicAreas.CurrentCell Is Nothing Then
                                Me.ParentForm.Controls("btnNext").Enabled = False

                            End If
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Order matters: SetGeographicAreaMode fires rad_CheckedChanged (and UpdateControls) before
    ''' the grid is configured; then the grid is built and bound, and the change flag that the radio
    ''' handler set is cleared.
    ''' </summary>
    Private Sub ctlGeographicAreaWizardStep1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            SetGeographicAreaMode()

            ConfigureCustomAreasDataGrid()

            mHasChanges = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Both radio buttons share this handler, so one switch can run it twice; the mode is read from
    ''' radCustom alone, so each run gives the same result.
    ''' </summary>
    Private Sub rad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged, radZipCounty.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            If radCustom.Checked Then
                mGeographicAreaMode = VendorGeographicAreaMode.Custom
            Else
                mGeographicAreaMode = VendorGeographicAreaMode.Standard
            End If
            UpdateControls()
            mHasChanges = True
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgvGeographicAreas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGeographicAreas.CellEndEdit
        Try


            ' Commits the grid row and then the DataRowView, so the edit reaches the DataRow
            ' before flags are read or the dataset is used.
            If dgvGeographicAreas.IsCurrentRowDirty Then
                dgvGeographicAreas.EndEdit(DataGridViewDataErrorContexts.Commit)

                If Not dgvGeographicAreas.CurrentRow Is Nothing AndAlso Not dgvGeographicAreas.CurrentRow.DataBoundItem Is Nothing Then
                    CType(dgvGeographicAreas.CurrentRow.DataBoundItem, System.Data.DataRowView).EndEdit()
                End If

            End If
            If mBeingRefreshed Then
                Return
            End If

            ' Only rows with an AREAID are flagged. Flag " " becomes "U"; a row already flagged
            ' "I" keeps "I", so a row added this session stays an addition after edits.
            If Not dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value Is Nothing AndAlso _
            Not dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value.ToString.Trim().Length = 0 Then

                If dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = " " Then
                    dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = "U"
                    mHasChanges = True

                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every data error is cancelled. A bad value in the Active check box column is replaced by
    ''' "N", so the cell holds one of the check box values again.
    ''' </summary>
    Private Sub dgvGeographicAreas_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvGeographicAreas.DataError
        Try
            ' please don't print anything out.
            If e.ColumnIndex = dgvGeographicAreas.Columns(mdsVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName).Index Then
                dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName).Value = "N"
            End If
            e.Cancel = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Next is enabled only when the entered row is a data row, not the last new row, whose Active
    ''' value is "Y". Position comes from CurrentRow and the Active value from e.RowIndex.
    ''' </summary>
    Private Sub dgvGeographicAreas_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGeographicAreas.CellEnter
        If Not Me.ParentForm Is Nothing AndAlso Not Me.ParentForm.Controls Is Nothing Then

            If dgvGeographicAreas.CurrentRow.Index < dgvGeographicAreas.RowCount - 1 Then
                If dgvGeographicAreas.Item("Active", e.RowIndex).Value.ToString = "Y" Then
                    Me.ParentForm.Controls("btnNext").Enabled = True
                Else
                    Me.ParentForm.Controls("btnNext").Enabled = False
                End If
            Else
                Me.ParentForm.Controls("btnNext").Enabled = False
            End If
        End If

    End Sub

    Private Sub dgvGeographicAreas_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvGeographicAreas.CellClick
        Try
            If mBeingRefreshed Then
                Return
            End If

            ' Header cells report row index -1; they are ignored.
            If e.RowIndex < 0 Then
                Return
            End If

            If e.ColumnIndex = dgvGeographicAreas.Columns("Delete").Index Then
                DeleteCurrentRow()

            ElseIf e.ColumnIndex = dgvGeographicAreas.Columns("Active").Index Then
                HasChanges = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' A check box change stays pending until the cell loses focus, so it is committed here to
    ''' apply each click at once, setting flag " " to "U".
    ''' </summary>
    Private Sub dgvGeographicAreas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvGeographicAreas.CurrentCellDirtyStateChanged
        Try

            If mBeingRefreshed Then
                Return
            End If
            If (Not dgvGeographicAreas.CurrentCell Is Nothing) AndAlso _
            dgvGeographicAreas.CurrentCell.ColumnIndex = dgvGeographicAreas.Columns(mdsVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName).Index Then

                If dgvGeographicAreas.IsCurrentCellDirty Then

                    dgvGeographicAreas.CommitEdit(DataGridViewDataErrorContexts.Commit)

                    If dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = " " Then
                        dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = "U"
                    End If

                    ' Unchecking an area that a vendor uses is undone: the cell is put back to
                    ' "Y", committed, and RefreshEdit redraws the box. For example, unticking area
                    ' 5 while a vendor lists area 5 shows the message and leaves it active.
                    If dgvGeographicAreas.CurrentCell.Value = "N" Then

                        If Not dgvGeographicAreas.CurrentRow Is Nothing AndAlso _
                         Not IsDBNull(dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value) Then
                            Dim vendorCustomAreaID As Integer = CInt(dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value)

                            If VendorGeographicalAreas.IsAreaIDInUse(WIC.ServiceAgents.Instance.VendorServicesAgent.GetAllVendorsWithAreas(-1), vendorCustomAreaID) Then
                                ' do not let the active status be deactivated.
                                MsgBox("The Area ID is in use and cannot be deactivated.", MsgBoxStyle.Information, "Geographic Areas Wizard, Step 1")
                                dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName).Value = "Y"
                                dgvGeographicAreas.CommitEdit(DataGridViewDataErrorContexts.Commit)
                                dgvGeographicAreas.RefreshEdit()
                            Else

                                ' An area that is now inactive cannot be carried to the next step,
                                ' so Next is disabled; setting it back to "Y" enables Next again.
                                Me.ParentForm.Controls("btnNext").Enabled = False
                            End If
                        End If

                    Else

                        Me.ParentForm.Controls("btnNext").Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the Name column of rows that already have a non-empty AREAID is checked; an empty name
    ''' passes without a check.
    ''' </summary>
    Private Sub dgvGeographicAreas_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvGeographicAreas.CellValidating
        Try
            If mBeingRefreshed Then
                Return
            End If


            If e.RowIndex < 0 Then
                Return
            End If

            If BeingRemoved Then
                Return
            End If

            If (Not (dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value Is Nothing) AndAlso _
                Not IsDBNull(dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value)) AndAlso _
                dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value.ToString.Trim.Length > 0 Then

                If e.ColumnIndex = dgvGeographicAreas.Columns(mdsVendorGeographicalAreas.CustomAreas.NAMEColumn.ColumnName).Index Then
                    ' Or evaluates both sides, so both the edited value and the proposed value are
                    ' read before the test.
                    If dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.NAMEColumn.ColumnName).EditedFormattedValue.ToString.Trim.Length = 0 Or _
                        String.IsNullOrEmpty(e.FormattedValue.ToString.Trim) Then
                        Return
                    Else
                        'string is not empty
                        Dim vendorCustomAreaID As Integer = CInt(dgvGeographicAreas.Rows(e.RowIndex).Cells(mdsVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName).Value)
                        ' On a duplicate name, Cancel keeps focus in the cell and RefreshEdit puts
                        ' the cell's stored value back in the editor. The check receives the
                        ' untrimmed text, while the message shows it trimmed.
                        If VendorGeographicalAreas.NameExists(mdsVendorGeographicalAreas, e.FormattedValue.ToString, vendorCustomAreaID) Then
                            e.Cancel = True
                            MsgBox("The name entered '" & e.FormattedValue.ToString.Trim & "' already exists. Please enter a different value.", MsgBoxStyle.Information, "Geographic Areas Wizard, Step 1")
                            dgvGeographicAreas.RefreshEdit()
                        Else
                            e.Cancel = False
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' A row the user adds starts active and flagged "I", so later edits leave it an addition and
    ''' DeleteCurrentRow removes it from the table instead of flagging it "D".
    ''' </summary>
    Private Sub dgvGeographicAreas_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvGeographicAreas.UserAddedRow
        Try
            dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName).Value = "Y"
            dgvGeographicAreas.CurrentRow.Cells(mdsVendorGeographicalAreas.CustomAreas.FlagColumn.ColumnName).Value = "I"
            Me.ParentForm.Controls("btnNext").Enabled = True
            mHasChanges = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The grid's own removal is cancelled so the Delete key takes the same path as the Delete
    ''' button: the in-use check, the confirmation and the flag handling. HasChanges is set even
    ''' when the user declines or the area is in use.
    ''' </summary>
    Private Sub dgvGeographicAreas_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvGeographicAreas.UserDeletingRow
        Try
            e.Cancel = True
            DeleteCurrentRow()
            mHasChanges = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
