' A wizard-step control that moves vendor rows between two datasets: a pool of available vendors
' and the vendors assigned to one geographic area. On Load it builds both grids, binds each to its
' dataset's Vendors table default view and sorts them by vendor ID. The Add and Remove buttons
' move the grid-selected rows from one table to the other, rewrite the row's area fields and Flag,
' and set HasChanges. The host must assign DSAllVendors and DSSelectedVendors before Load fires,
' because Load reads both Vendors tables. It must also assign SelectedAreaRow before Add is
' clicked, because Add copies that row's AREAID.
Imports WIC.Vendor
Imports WIC.Windows.Common

Public Class ctlGeographicAreaWizardStep2

	'
	' Private Working Variables
	'
    Private mSelectedAreaRow As dsVendorGeographicalAreas.CustomAreasRow

    ''' <summary>
    ''' Available pool: Add removes rows from this table, and Remove imports them back.
    ''' </summary>
    Private mdsAllVendors As dsVendorGeographicalAreas
    ''' <summary>
    ''' Vendors assigned to the area being edited; rows enter it only through ImportRow copies made
    ''' in btnAdd_Click.
    ''' </summary>
    Private mdsSelectedVendors As dsVendorGeographicalAreas

	''' <summary>
	''' Add and Remove set this True, and Load resets it to False, so only user moves count as
	''' changes.
	''' </summary>
	Private mHasChanges As Boolean = False
	Private mBeingRemoved As Boolean = False

	Public Property BeingRemoved() As Boolean
		Get
			Return mBeingRemoved
		End Get
		Set(ByVal value As Boolean)
			mBeingRemoved = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return mHasChanges
		End Get
		Set(ByVal value As Boolean)
			mHasChanges = value
		End Set
	End Property

    ''' <summary>
    ''' Add stamps each moved vendor with this row's AREAID, so this must not be Nothing when Add is
    ''' clicked.
    ''' </summary>
    Public Property SelectedAreaRow() As dsVendorGeographicalAreas.CustomAreasRow
        Get
            Return mSelectedAreaRow
        End Get
        Set(ByVal Value As dsVendorGeographicalAreas.CustomAreasRow)
            mSelectedAreaRow = Value
        End Set
    End Property


	Public Property DSAllVendors() As dsVendorGeographicalAreas
		Get
			Return mdsAllVendors
		End Get
		Set(ByVal value As dsVendorGeographicalAreas)
			mdsAllVendors = value
		End Set
	End Property

	Public Property DSSelectedVendors() As dsVendorGeographicalAreas
		Get
			Return mdsSelectedVendors
		End Get
		Set(ByVal value As dsVendorGeographicalAreas)
			mdsSelectedVendors = value
		End Set
	End Property


	'
	' This function configures the available vendors grid
	'
	Private Sub ConfigureAllVendorsDataGrid()
		Try

			Dim dtVendors As dsVendorGeographicalAreas.VendorsDataTable

			dtVendors = Me.mdsAllVendors.Vendors

			' The Sort call below finds the ID column by the VENDORID column name, so that column
			' must be added under that name.
			With Me.dgvAllVendors.Columns
				.Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.VENDORIDColumn.ColumnName, True, "Vendor ID", 20, 85))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.TRADENAMEColumn.ColumnName, True, "Name", 20, 150))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.PHYSICALCITYColumn.ColumnName, True, "City", 20, 120))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.PHYSICALZIPCODEColumn.ColumnName, True, "ZIP", 10, 50))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.COUNTYColumn.ColumnName, True, "County", 10, 100))
				' Columns passed False get no caption or widths. AREAID, Flag and the last four
				' fields are added that way.
				.Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.AREAIDColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.AREANAMEColumn.ColumnName, True, "Area Name", 10, 100))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.FlagColumn.ColumnName, False))
                ' These four names are literal strings rather than typed column properties, so
                ' renaming a table column would not be caught at compile time.
                .Add(GuiUtils.SetDGViewTextColumnResizable("PeerGroup", False))
                .Add(GuiUtils.SetDGViewTextColumnResizable("StampNumber", False))
                .Add(GuiUtils.SetDGViewTextColumnResizable("CurrentStatus", False))
                .Add(GuiUtils.SetDGViewTextColumnResizable("CorporateParentID", False))
            End With

            ' Datasource
            Me.dgvAllVendors.DataSource = dtVendors.DefaultView

            ' Sort
            Me.dgvAllVendors.Sort(Me.dgvAllVendors.Columns(dtVendors.VENDORIDColumn.ColumnName), System.ComponentModel.ListSortDirection.Ascending)

            ' Refresh component
            Me.dgvAllVendors.Refresh()

            ' Resize Columns to Fit
            Me.dgvAllVendors.AutoResizeColumns()

            ' Enable Resize of Columns By User
            Me.dgvAllVendors.AllowUserToResizeColumns = True

            ' destroy
            dtVendors = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

	''' <summary>
	''' Builds the same twelve columns over the selected table, but captions only ID and Name, with
	''' Name widened to 340.
	''' </summary>
	Private Sub ConfigureSelectedVendorsDataGrid()
		Try

			Dim dtVendors As dsVendorGeographicalAreas.VendorsDataTable

			dtVendors = Me.mdsSelectedVendors.Vendors

			With Me.dgvSelectedVendors.Columns
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.VENDORIDColumn.ColumnName, True, "Vendor ID", 20, 80))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.TRADENAMEColumn.ColumnName, True, "Name", 20, 340))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.PHYSICALCITYColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.PHYSICALZIPCODEColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.COUNTYColumn.ColumnName, False))
				.Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.AREAIDColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.AREANAMEColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.FlagColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.PeerGroupColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.StampNumberColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.CurrentStatusColumn.ColumnName, False))
                .Add(GuiUtils.SetDGViewTextColumnResizable(dtVendors.CorporateParentIDColumn.ColumnName, False))
            End With

			' Datasource
			Me.dgvSelectedVendors.DataSource = dtVendors.DefaultView

			' Sort
			Me.dgvSelectedVendors.Sort(Me.dgvSelectedVendors.Columns(dtVendors.VENDORIDColumn.ColumnName), System.ComponentModel.ListSortDirection.Ascending)

			' Refresh component
			Me.dgvSelectedVendors.Refresh()

			' Enable Resize of Columns By User
			Me.dgvSelectedVendors.AllowUserToResizeColumns = True

			' destroy
			dtVendors = Nothing

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' The button argument must be exactly "Add" or "Remove"; any other string changes nothing.
	''' Each state pairs Enabled with its own image index.
	''' </summary>
	Private Sub EnableDisableButtons(ByVal enable As Boolean, ByVal button As String)

		Dim res As New WIC.Common.ResourceManager

		Try
			Select Case button
				Case "Add"
					If enable Then
						btnAdd.Enabled = True
						btnAdd.Image = res.GetImage(97)
					Else
						btnAdd.Enabled = False
						btnAdd.Image = res.GetImage(101)
					End If

				Case "Remove"
					If enable Then
						btnRemove.Enabled = True
						btnRemove.Image = res.GetImage(98)
					Else
						btnRemove.Enabled = False
						btnRemove.Image = res.GetImage(102)
					End If

			End Select


		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	''' <summary>
	''' The grids are configured first, then the button images are set. Remove starts enabled only
	''' if the selected table already has rows.
	''' </summary>
	Private Sub ctlGeographicAreaWizardStep2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim res As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

		Try
			Me.ConfigureAllVendorsDataGrid()
			Me.ConfigureSelectedVendorsDataGrid()

			Me.btnAdd.Image = res.GetImage(97)
			Me.btnRemove.Image = res.GetImage(98)

            Me.btnRemove.Enabled = (dgvSelectedVendors.Rows.Count > 0)
            ' Cleared last so that setup work is never reported as a user change.
            mHasChanges = False
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' For each vendor selected in the available grid, it looks the ID up in both tables. If the
    ''' vendor is not yet selected, it stamps the area ID and Flag "U" and copies the row across. It
    ''' then drops the vendor from the pool. For example, moving an unassigned vendor V1 leaves one
    ''' V1 row in the selected table, carrying the area's AREAID.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim selectedRows As DataGridViewSelectedRowCollection
            selectedRows = dgvAllVendors.SelectedRows
            If selectedRows.Count > 0 Then
                Dim dataRow As DataGridViewRow
                Dim selectedRow As dsVendorGeographicalAreas.VendorsRow
                Dim availableRow As dsVendorGeographicalAreas.VendorsRow
                For Each dataRow In selectedRows
                    ' The ID comes from the grid cell, not the row index, so lookups stay correct
                    ' whatever order the grid is sorted in.
                    availableRow = mdsAllVendors.Vendors.FindByVENDORID(CStr(dataRow.Cells(mdsAllVendors.Vendors.VENDORIDColumn.ColumnName).Value))
                    selectedRow = mdsSelectedVendors.Vendors.FindByVENDORID(CStr(dataRow.Cells(mdsAllVendors.Vendors.VENDORIDColumn.ColumnName).Value))
                    ' A vendor already in the selected table is not imported again, which avoids
                    ' duplicates. It is still removed from the pool.
                    If (selectedRow Is Nothing) Then
                        availableRow.AREAID = mSelectedAreaRow.AREAID
                        availableRow.Flag = "U"
                        ' The row is edited before ImportRow copies it, so the copy carries the
                        ' new AREAID and Flag.
                        mdsSelectedVendors.Vendors.ImportRow(availableRow)
                    End If
                    If Not (availableRow Is Nothing) Then
                        ' The typed remove takes the row out of the table entirely rather than
                        ' marking it Deleted.
                        mdsAllVendors.Vendors.RemoveVendorsRow(availableRow)
                    End If
                Next
                mHasChanges = True
                dgvSelectedVendors.Refresh()
                dgvAllVendors.Refresh()
                ' Only Remove is re-evaluated here. Add's Enabled state is not changed by this
                ' handler.
                btnRemove.Enabled = (dgvSelectedVendors.Rows.Count > 0)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' This mirrors Add. A selected vendor that is absent from the pool has AREAID set to 0,
    ''' AREANAME set to empty and Flag set to "U" before it is copied back, and is then removed from
    ''' the selected table.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

		Me.Cursor = Cursors.WaitCursor

		Try
            Dim selectedRows As DataGridViewSelectedRowCollection
            selectedRows = Me.dgvSelectedVendors.SelectedRows
            If selectedRows.Count > 0 Then
                Dim dataRow As DataGridViewRow
                Dim selectedRow As dsVendorGeographicalAreas.VendorsRow
                Dim availableRow As dsVendorGeographicalAreas.VendorsRow
                For Each dataRow In selectedRows
                    ' Both tables are the same typed Vendors table, so the all-vendors column name
                    ' also addresses the selected grid's ID cell.
                    selectedRow = mdsSelectedVendors.Vendors.FindByVENDORID(CStr(dataRow.Cells(mdsAllVendors.Vendors.VENDORIDColumn.ColumnName).Value))
                    availableRow = mdsAllVendors.Vendors.FindByVENDORID(CStr(dataRow.Cells(mdsAllVendors.Vendors.VENDORIDColumn.ColumnName).Value))
                    If (availableRow Is Nothing) Then
                        selectedRow.AREAID = 0
                        selectedRow.AREANAME = ""
                        selectedRow.Flag = "U"
                        mdsAllVendors.Vendors.ImportRow(selectedRow)
                    End If
                    If Not (selectedRow Is Nothing) Then
                        mdsSelectedVendors.Vendors.RemoveVendorsRow(selectedRow)
                    End If
                Next
                mHasChanges = True
                dgvSelectedVendors.Refresh()
                dgvAllVendors.Refresh()
            End If
            ' This sits outside the If, so Remove's state is refreshed even when no rows were
            ' selected.
            btnRemove.Enabled = (dgvSelectedVendors.Rows.Count > 0)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


End Class
