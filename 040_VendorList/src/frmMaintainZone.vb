' Lets the user build or edit a vendor zone for one corporate parent by moving vendors between two
' grids, then saves the zone's vendor list through the vendor service agent. The caller sets
' CorporateParentId, CorporateParentName, SelectedZoneId, SelectedZoneName and Active before the
' form loads, because Load reads those fields to fetch data and fill the controls. Load fetches
' two dsVendorZone datasets: the vendors available to add and the vendors already in the zone.
' Each grid is bound to one of them through its DefaultView, so moving rows between the tables is
' all the Add and Remove buttons do to update the grids. Add and Remove also set mHasChanges,
' which Cancel checks. OK checks the zone name and the vendor count, stamps every selected row
' with the zone name, parent and active flag, and sends the selected dataset to be saved.
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.Windows.Common.ControlUtilities
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Windows.Common.Form
Imports WIC.ServiceAgents
Imports WIC.Vendor

Public Class frmMaintainZone
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Load treats a value above zero as an existing zone and anything else as a new one; the value
    ''' is also passed to both fetch calls and written onto rows added to the zone.
    ''' </summary>
    Private mSelectedZoneId As Integer

    ''' <summary>
    ''' Vendors that can be moved into the zone; a row leaves this table when it is added and comes
    ''' back when it is removed.
    ''' </summary>
    Private mdsAllVendors As dsVendorZone
    ''' <summary>
    ''' Vendors currently in the zone; this dataset is the only one OK sends to SaveVendorZones.
    ''' </summary>
    Private mdsSelectedVendors As dsVendorZone
    ''' <summary>
    ''' Set to True by each Add and Remove click and reset to False at the end of Load; Cancel asks
    ''' about saving only when it is True.
    ''' </summary>
    Private mHasChanges As Boolean = False
    Private mBeingRemoved As Boolean = False
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mCorporateParentName As String
    Private mCorporateParentId As Integer
    Private mSelectedZoneName As String
    ''' <summary>
    ''' Load copies this to the Active check box only when an existing zone is being edited.
    ''' </summary>
    Private mActive As Boolean

    Public Property Active() As Boolean
        Get
            Return mActive
        End Get
        Set(ByVal Value As Boolean)
            mActive = Value
        End Set
    End Property

    Public Property SelectedZoneName() As String
        Get
            Return mSelectedZoneName
        End Get
        Set(ByVal Value As String)
            mSelectedZoneName = Value
        End Set
    End Property

    Public Property CorporateParentName() As String
        Get
            Return mCorporateParentName
        End Get
        Set(ByVal Value As String)
            mCorporateParentName = Value
        End Set
    End Property

    Public Property CorporateParentId() As Integer
        Get
            Return mCorporateParentId
        End Get
        Set(ByVal Value As Integer)
            mCorporateParentId = Value
        End Set
    End Property

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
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

    Public Property SelectedZoneId() As Integer
        Get
            Return mSelectedZoneId
        End Get
        Set(ByVal Value As Integer)
            mSelectedZoneId = Value
        End Set
    End Property

    Public Property DSAllVendors() As dsVendorZone
        Get
            Return mdsAllVendors
        End Get
        Set(ByVal Value As dsVendorZone)
            mdsAllVendors = Value
        End Set
    End Property

    Public Property DSSelectedVendors() As dsVendorZone
        Get
            Return mdsSelectedVendors
        End Get
        Set(ByVal Value As dsVendorZone)
            mdsSelectedVendors = Value
        End Set
    End Property


    ''' <summary>
    ''' Columns are added in the table's column order and named from the table's own column objects,
    ''' so they stay in step with the typed dataset. The ZoneId and Flag columns get width 0, False
    ''' and an empty header.
    ''' </summary>
    Private Sub ConfigureAllVendorsDataGrid()
        Try
            Dim dtVendorZone As dsVendorZone.VendorZoneDataTable
            dtVendorZone = mdsAllVendors.VendorZone

            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.VendorIdColumn.ColumnName, 75, True, 75, "Vendor ID", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.TradeNameColumn.ColumnName, 150, True, 50, "Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.PhysicalCityColumn.ColumnName, 100, True, 50, "City", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.CountyColumn.ColumnName, 100, True, 50, "County", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.ZoneIdColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.DescriptionColumn.ColumnName, 150, True, 50, "Zone", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvAllVendors.Columns.Add(SetDGViewTextColumn(dtVendorZone.FlagColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))

            ' This has to be set before DataSource is assigned; otherwise the grid would add its
            ' own columns for every field of the table.
            dgvAllVendors.AutoGenerateColumns = False
            ' Binding to the DefaultView lets rows that Add and Remove import or remove show up in
            ' this grid without rebinding it.
            dgvAllVendors.DataSource = dtVendorZone.DefaultView
            dgvAllVendors.Refresh()

            dtVendorZone = Nothing

        Catch ex As Exception
            ' Passes the failure up to Load, whose handler reports it.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same column order as the all-vendors grid. Only Vendor ID and Name get headers
    ''' here; City, County, Description, ZoneId and Flag are added with False and no header.
    ''' </summary>
    Private Sub ConfigureSelectedVendorsDataGrid()
        Try
            Dim dtSelectedZone As dsVendorZone.VendorZoneDataTable
            dtSelectedZone = mdsSelectedVendors.VendorZone

            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.VendorIdColumn.ColumnName, 75, True, 50, "Vendor ID", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.TradeNameColumn.ColumnName, 195, True, 50, "Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.PhysicalCityColumn.ColumnName, 100, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.CountyColumn.ColumnName, 100, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.ZoneIdColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.DescriptionColumn.ColumnName, 200, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.Columns.Add(SetDGViewTextColumn(dtSelectedZone.FlagColumn.ColumnName, 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvSelectedVendors.AutoGenerateColumns = False
            dgvSelectedVendors.DataSource = dtSelectedZone.DefaultView
            dgvSelectedVendors.Refresh()

            dtSelectedZone = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Sets a button's enabled state and its matching available or unavailable icon. Only "Add" and
    ''' "Remove" are matched; any other name changes nothing.
    ''' </summary>
    Private Sub EnableDisableButtons(ByVal enable As Boolean, ByVal button As String)

        Dim rm As New ResourceManager

        Try
            Select Case button
                Case "Add"
                    If enable Then
                        btnAdd.Enabled = True
                        btnAdd.Image = rm.GetImage(IconGroupColorPairEnum.AddAvailable)
                    Else
                        btnAdd.Enabled = False
                        btnAdd.Image = rm.GetImage(IconGroupColorPairEnum.AddUnavailable)
                    End If
                Case "Remove"
                    If enable Then
                        btnRemove.Enabled = True
                        btnRemove.Image = rm.GetImage(IconGroupColorPairEnum.RemoveAvailable)
                    Else
                        btnRemove.Enabled = False
                        btnRemove.Image = rm.GetImage(IconGroupColorPairEnum.RemoveUnavailable)
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmMaintainZone_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rm As New ResourceManager

        Try

            ' An existing zone shows its stored name and active state; a new zone starts out
            ' checked as active.
            If mSelectedZoneId > 0 Then
                txtZone.Text = mSelectedZoneName
                chkActive.Checked = Me.Active
            Else
                chkActive.Checked = True
            End If
            ' The help file is located relative to the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "18900")

            Me.Icon = rm.Icons(ResourceManager.IconResourceLocatorTypeEnum.frmMaintainZone)

            btnAdd.Image = rm.GetImage(IconGroupColorPairEnum.AddAvailable)
            btnRemove.Image = rm.GetImage(IconGroupColorPairEnum.RemoveAvailable)

            ' Both datasets must be fetched before the Configure calls below, because those read
            ' the VendorZone tables from these fields.
            mdsAllVendors = WIC.ServiceAgents.Instance.VendorServicesAgent.GetAllVendorsWithZones(mCorporateParentId, mSelectedZoneId)
            mdsSelectedVendors = WIC.ServiceAgents.Instance.VendorServicesAgent.GetSelectedVendorWithZone(mSelectedZoneId)

            lblCorpParentValue.Text = mCorporateParentName

            'Add columns to DataGrid
            ConfigureAllVendorsDataGrid()
            ConfigureSelectedVendorsDataGrid()

            ' Reset after binding so the initial load never counts as an unsaved change.
            mHasChanges = False

            ' Each button starts out enabled only if its grid has selected rows after binding.
            If dgvAllVendors.SelectedRows.Count > 0 Then
                btnAdd.Enabled = True
            Else
                btnAdd.Enabled = False
            End If

            If dgvSelectedVendors.SelectedRows.Count > 0 Then
                btnRemove.Enabled = True
            Else
                btnRemove.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Moves every selected vendor from the all-vendors table into the zone table. Each vendor is
    ''' looked up by VendorId in both tables. If it is not yet in the zone, its row gets this zone's
    ''' id and Flag "U" and is copied across with ImportRow. It is then removed from the all-vendors
    ''' table. Example: selecting vendors A and B when B is already in the zone copies only A, with
    ''' ZoneId = SelectedZoneId and Flag "U", and drops both from the left grid.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim rc As DataGridViewSelectedRowCollection
        Dim drgv As DataGridViewRow
        Dim drowVendor As dsVendorZone.VendorZoneRow
        Dim drowSelected As dsVendorZone.VendorZoneRow

        Me.Cursor = Cursors.WaitCursor

        Try
            rc = dgvAllVendors.SelectedRows

            If rc.Count > 0 Then

                For Each drgv In rc
                    ' The VendorId cell value is turned into a string because the typed table's
                    ' FindByVendorId takes the key as a string.
                    drowVendor = mdsAllVendors.VendorZone.FindByVendorId(CStr(drgv.Cells(mdsAllVendors.VendorZone.VendorIdColumn.ColumnName).Value))
                    drowSelected = mdsSelectedVendors.VendorZone.FindByVendorId(CStr(drgv.Cells(mdsAllVendors.VendorZone.VendorIdColumn.ColumnName).Value))

                    If drowSelected Is Nothing Then
                        ' The zone id and flag are set on the source row before ImportRow, so the
                        ' copied row carries them.
                        drowVendor.ZoneId = Me.SelectedZoneId
                        drowVendor.Flag = "U"
                        mdsSelectedVendors.VendorZone.ImportRow(drowVendor)
                    End If

                    If drowVendor IsNot Nothing Then mdsAllVendors.VendorZone.RemoveVendorZoneRow(drowVendor)
                Next

                ' Set even when every selected vendor was already in the zone.
                mHasChanges = True

                dgvSelectedVendors.Refresh()
                dgvAllVendors.Refresh()

                ' Removing rows changes which grid rows are selected, so both buttons are
                ' re-evaluated after the move.
                If dgvAllVendors.SelectedRows.Count > 0 Then
                    btnAdd.Enabled = True
                Else
                    btnAdd.Enabled = False
                End If

                If dgvSelectedVendors.SelectedRows.Count > 0 Then
                    btnRemove.Enabled = True
                Else
                    btnRemove.Enabled = False
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of Add: each selected zone vendor that is not already in the all-vendors table gets
    ''' ZoneId 0, an empty Description and Flag "U", is copied back with ImportRow, and is then
    ''' removed from the zone table. Example: removing vendor A from zone 7 puts A back on the left
    ''' with ZoneId 0 and no zone text.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim rc As DataGridViewSelectedRowCollection
        Dim drgv As DataGridViewRow
        Dim drowVendor As dsVendorZone.VendorZoneRow
        Dim drowSelected As dsVendorZone.VendorZoneRow

        Me.Cursor = Cursors.WaitCursor

        Try
            rc = dgvSelectedVendors.SelectedRows

            If rc.Count > 0 Then

                For Each drgv In rc
                    ' The column name is taken from the all-vendors table; both tables are the
                    ' VendorZone table of dsVendorZone, so the names match.
                    drowSelected = mdsSelectedVendors.VendorZone.FindByVendorId(CStr(drgv.Cells(mdsAllVendors.VendorZone.VendorIdColumn.ColumnName).Value))
                    drowVendor = mdsAllVendors.VendorZone.FindByVendorId(CStr(drgv.Cells(mdsAllVendors.VendorZone.VendorIdColumn.ColumnName).Value))

                    If drowVendor Is Nothing Then
                        drowSelected.ZoneId = 0
                        drowSelected.Description = ""
                        drowSelected.Flag = "U"
                        mdsAllVendors.VendorZone.ImportRow(drowSelected)
                    End If

                    If drowSelected IsNot Nothing Then mdsSelectedVendors.VendorZone.RemoveVendorZoneRow(drowSelected)
                Next

                ' Marks the form dirty so Cancel will offer to save.
                mHasChanges = True

                dgvSelectedVendors.Refresh()
                dgvAllVendors.Refresh()

                If dgvAllVendors.SelectedRows.Count > 0 Then
                    btnAdd.Enabled = True
                Else
                    btnAdd.Enabled = False
                End If

                If dgvSelectedVendors.SelectedRows.Count > 0 Then
                    btnRemove.Enabled = True
                Else
                    btnRemove.Enabled = False
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim drowSelectedVendor As dsVendorZone.VendorZoneRow
        Dim zoneRules As DRALENIA.BPDS.Rules

        Try
            'do not save if zone name is empty
            If txtZone.Text.Trim.Length = 0 Then
                ' The error rule names txtZone's Tag. The exception is caught below and goes to
                ' HandleException unless its message contains one of the phrases checked there.
                zoneRules = New DRALENIA.BPDS.Rules

                zoneRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An entry is required for Zone.", "", CStr(txtZone.Tag)))

                Throw New DRALENIA.BPDS.FormVerificationException(zoneRules)
            End If

            'do not save if there is not at least one vendor selected for an active zone
            'if we create a dummy entry for XXXX for inactive zones, even though it is not associated with an 
            'actual vendor, it will keep only one entry in the gridview.  
            If chkActive.Checked = True Then
                ' Raised only when the zone table is empty.
                If mdsSelectedVendors.VendorZone.Rows.Count = 0 Then
                    zoneRules = New DRALENIA.BPDS.Rules

                    zoneRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An active zone must include at least one vendor.", "", "Zone"))

                    Throw New DRALENIA.BPDS.FormVerificationException(zoneRules)
                End If
            Else
                ' For an inactive zone, adds a single placeholder row with VendorId "XXXX" and
                ' this zone's id, unless one is already there. This lets the zone be saved with no
                ' real vendors. Other fields on this row are filled by the loop below, but Flag is
                ' not set.
                If mdsSelectedVendors.VendorZone.FindByVendorId("XXXX") Is Nothing Then
                    drowSelectedVendor = CType(mdsSelectedVendors.VendorZone.NewRow, dsVendorZone.VendorZoneRow)
                    drowSelectedVendor.ZoneId = mSelectedZoneId
                    drowSelectedVendor.VendorId = "XXXX"

                    mdsSelectedVendors.VendorZone.AddVendorZoneRow(drowSelectedVendor)
                End If
            End If

            ' Every row, the placeholder included, gets the zone name from the text box, the
            ' parent id as a string, and "Y" or "N" from the check box. Example: parent 42, zone
            ' "North", active gives Description "North", CorporateParentId "42" and Active "Y" on
            ' each row.
            For Each drowSelectedVendor In mdsSelectedVendors.VendorZone.Rows
                drowSelectedVendor.Description = txtZone.Text
                drowSelectedVendor.CorporateParentId = CStr(mCorporateParentId)
                If chkActive.Checked = True Then
                    drowSelectedVendor.Active = "Y"
                Else
                    drowSelectedVendor.Active = "N"
                End If

            Next

            ' Sends the whole zone dataset in one call. A failure skips the DialogResult line, so
            ' the form stays open.
            WIC.ServiceAgents.Instance.VendorServicesAgent.SaveVendorZones(mdsSelectedVendors)

            ' For a form shown with ShowDialog, setting DialogResult closes it and returns OK to
            ' the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The service's error text is matched by phrase. IndexOf must be greater than zero, so
            ' a phrase only counts when it comes after the first character. Any other failure goes
            ' to HandleException.
            If ex.Message.IndexOf("in use") > 0 Then
                MsgBox("The selected zone is in use and cannot be marked as inactive", MsgBoxStyle.Information, Me.Text)
            ElseIf ex.Message.IndexOf("already exist") > 0 Then
                MsgBox("The Zone name already exists.  Please enter a different value.", MsgBoxStyle.Information, Me.Text)
            Else
                HandleException(ex, Me.Text)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Click and MouseUp on each grid both re-check the selection, so the button's enabled state
    ''' follows clicks and drag selections.
    ''' </summary>
    Private Sub dgvAllVendors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAllVendors.Click
        Try
            If dgvAllVendors.SelectedRows.Count > 0 Then
                btnAdd.Enabled = True
            Else
                btnAdd.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvSelectedVendors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSelectedVendors.Click
        Try
            If dgvSelectedVendors.SelectedRows.Count > 0 Then
                btnRemove.Enabled = True
            Else
                btnRemove.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvAllVendors_MouseUp(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.MouseEventArgs) _
                                     Handles dgvAllVendors.MouseUp
        Try
            If dgvAllVendors.SelectedRows.Count > 0 Then
                btnAdd.Enabled = True
            Else
                btnAdd.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgvSelectedVendors_MouseUp(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.MouseEventArgs) _
                                           Handles dgvSelectedVendors.MouseUp
        Try
            If dgvSelectedVendors.SelectedRows.Count > 0 Then
                btnRemove.Enabled = True
            Else
                btnRemove.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Closes at once when nothing was added or removed. Otherwise Yes runs the OK handler through
    ''' PerformClick, which validates and saves and leaves the form open if that fails. No closes
    ''' with Cancel, and dismissing the prompt keeps the form open with its changes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        'No changes, then just close out
        If mHasChanges = True Then
            'Ask the user if they would like to save before closing
            Select Case MsgBox("Would you like to save your changes?", _
                                MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, Me.Text)

                Case MsgBoxResult.Yes
                    btnOK.PerformClick()
                Case MsgBoxResult.No
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                Case Else
                    Exit Sub
            End Select

        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

  
End Class
