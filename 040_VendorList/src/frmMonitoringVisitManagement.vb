' Manages monitoring visits for vendors through a form with a grid of vendors and several filter
' combo boxes. On Load, the code reads the geographic area mode, loads the vendor dataset into the
' grid and builds each filter list from that same dataset. Each filter handler resets the other
' filters to their "all" entry and rebinds the grid to a filtered view over a copy of the vendor
' table, so only one filter applies at a time. The Schedule button opens one scheduling dialog per
' selected row, writes the accepted results back into the shared dataset and then rebuilds the
' monitor filter list. Handlers are removed around every programmatic change to a combo box and
' re-attached afterwards, so setting a DataSource or SelectedValue in code does not trigger a
' refilter.
Imports System.IO
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DateTime
Imports WIC.Common.Utilities
Imports System.Linq
Imports WIC.Vendor.DataAccess

Public Class frmMonitoringVisitManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"

    Private Const UNASSIGNED_AREAID As Integer = 0
    ''' <summary>
    ''' Label for the area entry whose key is 0; SetupComboBoxFilters shows it in place of the
    ''' area's own name.
    ''' </summary>
    Private Const UNASSIGN_DESC As String = "< Unassigned >"
    ''' <summary>
    ''' Key of the "not scheduled" monitor entry; cboMonitoringResources_SelectedIndexChanged
    ''' matches the literal "0" and filters on a null monitor resource ID.
    ''' </summary>
    Private Const NOTSCHEDULEDID As String = "0"
    Private Const NOTSCHEDULEDID_DESC As String = "< Not Scheduled >"
    ''' <summary>
    ''' The "all" key comes in two types because some filter dictionaries are keyed by String and
    ''' others by Integer. SelectedValue must be given in the same type as the combo's keys, so
    ''' string-keyed combos get the string form and integer-keyed combos (peer groups, areas) get
    ''' the integer form.
    ''' </summary>
    Private Const ALL_ITEMS_STRINGID As String = "-1"
    Private Const ALL_ITEMS_INTEGERID As Integer = -1

    ''' <summary>
    ''' Display text for the first entry of each filter list, paired with the matching "all" key
    ''' above.
    ''' </summary>
    Private Const ALL_PEERGROUPS_DESC As String = "< All Peer Groups >"
    Private Const ALL_VENDORS_DESC As String = "< All Vendors >"
    Private Const ALL_GEOAREAS_DESC As String = "< All Areas >"
    Private Const ALL_ZIPS_DESC As String = "< All ZIPs >"
    Private Const ALL_COUNTIES_DESC As String = "< All Counties >"
    Private Const ALL_RESOURCES_DESC As String = "< All Monitors >"

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Title used by the Load handler when the constructor was given an empty title.
    ''' </summary>
    Private Const mDialogText As String = "Manage Monitoring Visits"
    Private mBrokenRules As New Rules
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Set once by DetermineAreaMode and read by SetupComboBoxFilters, which builds the area list
    ''' in Area mode and the ZIP and county lists otherwise.
    ''' </summary>
    Private mGeographicAreaMode As VendorGeographicAreaMode
    ''' <summary>
    ''' Shared vendor dataset. ConfigureVendorsDataGrid and RefreshDataGridView replace it, the
    ''' filter builders and filter handlers read copies of its table, and btnSchedule_Click writes
    ''' scheduling results back into it.
    ''' </summary>
    Private mdsVendors As WIC.Vendor.dsMonitoringVisit
    ''' <summary>
    ''' Set to True in SetupComboBoxFilters when any vendor carries area ID 0, and never set back to
    ''' False by this code.
    ''' </summary>
    Private mHasUnassignedVendors As Boolean = False
    ''' <summary>
    ''' Ensures the unassigned-area message in cboGeographicAreas_Click is shown at most once per
    ''' form instance.
    ''' </summary>
    Private mUnassignedWarningDisplayed As Boolean = False
    ''' <summary>
    ''' Records that the caller passed no icon, so the Load handler loads one from the resource
    ''' manager.
    ''' </summary>
    Private mUseDefaultIcon As Boolean = False

#End Region

#Region " Properties "

    ''' <summary>
    ''' Creates the resource manager on first access and reuses the same instance afterwards.
    ''' </summary>
    Public ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#End Region

#Region " Methods "

#Region " Constructors "

    ''' <summary>
    ''' The order matters: controls must exist before the icon and title are set, and the permission
    ''' check runs last.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String)

        InitializeComponent()

        ' When an icon is passed, the form gets its own clone of it; otherwise the icon from
        ' InitializeComponent is kept for now.
        Me.Icon = CType(If(FormIcon IsNot Nothing, FormIcon.Clone, Me.Icon), Drawing.Icon)
        mUseDefaultIcon = (FormIcon Is Nothing)
        Me.Text = FormTitle

        ' This runs before Load, so Me.Text is still the caller's FormTitle here and may be empty;
        ' the default title is only applied later.
        CheckPreConditionsOK()

    End Sub

#End Region

#Region " Private "

    ''' <summary>
    ''' Checks that the current staff member has Update access to the monitoring visit feature. If
    ''' access is missing, it builds a message from a resource string, with an empty first argument
    ''' and the form title as the second, and raises an error-level business exception.
    ''' </summary>
    Public Function CheckPreConditionsOK() As Boolean

        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.MonitoringVisit) Then
            Dim msg As String = String.Format(ResourceManager.GetString(5109D), "", Me.Text)
            RaiseBusinessException(Rule.LevelTypeEnum.Error, msg, "", "")
        End If

        ' Returns True whenever execution reaches this line, whatever the permission check found.
        Return True
    End Function

    ''' <summary>
    ''' Determine geographic area mode.
    ''' </summary>
    Private Sub DetermineAreaMode()
        Try
            ' The mode comes from the vendor service agent and must be read before
            ' SetupComboBoxFilters runs, because that method branches on it.
            mGeographicAreaMode = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorGeographicAreaMode
            ' Area mode shows only the area controls; any other mode shows the ZIP and county
            ' controls. Hidden controls are also disabled, so their CanFocus is False and their
            ' SelectedIndexChanged handlers exit at the focus guard.
            If mGeographicAreaMode = VendorGeographicAreaMode.Area Then
                ' area mode
                ' hide objects related to zip/county
                ' show objects related to area
                lblZip.Visible = False
                lblZip.Enabled = False
                cboZip.Visible = False
                cboZip.Enabled = False
                lblCounty.Visible = False
                lblCounty.Enabled = False
                cboCounties.Visible = False
                cboCounties.Enabled = False
                lblGeographicArea.Visible = True
                lblGeographicArea.Enabled = True
                cboGeographicAreas.Visible = True
                cboGeographicAreas.Enabled = True
            Else
                ' county/zip mode
                ' show objects related to zip/county
                ' hide objects related to area
                lblZip.Visible = True
                lblZip.Enabled = True
                cboZip.Visible = True
                cboZip.Enabled = True
                lblCounty.Visible = True
                lblCounty.Enabled = True
                cboCounties.Visible = True
                cboCounties.Enabled = True
                lblGeographicArea.Visible = False
                lblGeographicArea.Enabled = False
                cboGeographicAreas.Visible = False
                cboGeographicAreas.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Configure and fill the vendor's DataGridView
    ''' </summary>
    Private Sub ConfigureVendorsDataGrid()
        Try
            ' Loads the vendor dataset that every other method on the form reads.
            mdsVendors = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorsForMonitoring

            ' Columns added with 0 and False are the ones marked private in the comments that
            ' follow. They carry keys such as vendor ID, schedule ID and monitor resource ID,
            ' which the filters and btnSchedule_Click read by column name.
            With mdsVendors.Vendors

                'VendorID Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .VENDORIDColumn.ColumnName, _
                        50, True, 5, "Vendor ID", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private Peer Group Number Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .PEERGROUPColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Public Peer Group Description Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .PEERGROUPDESCRIPTIONColumn.ColumnName, _
                        70, True, 0, "Peer Group", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                ' TradeName column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .TRADENAMEColumn.ColumnName, _
                        190, True, 5, "Vendor", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Location Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .LocationColumn.ColumnName, _
                        190, True, 5, "Location", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Physical ZIP Code Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .PHYSICALZIPCODEColumn.ColumnName, _
                        50, True, 5, "ZIP", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private County Code Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .COUNTYCDColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Public County Description Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .COUNTYColumn.ColumnName, _
                        50, True, 5, "County", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private Area Code Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .AREAIDColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private Area Name Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .AREANAMEColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private Schedule ID Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .SCHEDULEIDColumn.ColumnName, _
                        0, _
                        False, _
                        0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Public Next Visit Date Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .NextVisitColumn.ColumnName, _
                        50, True, 5, "Next Visit", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                ' The lookup by data column name depends on the grid column having been named
                ' after that column. The format shows the next visit as, for example, 03/07/2024.
                dgvVendors.Columns(.NextVisitColumn.ColumnName).DefaultCellStyle.Format = "MM/dd/yyyy"
                'Private Monitoring Resource ID Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .MonitorResourceIdColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Public Next Monitor Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .NextMonitorColumn.ColumnName, _
                        50, True, 5, "Next Monitor", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                'Private Vendor Flag Column
                dgvVendors.Columns.Add( _
                    WIC.Windows.Common.GuiUtils.SetDGViewTextColumn( _
                        .FlagColumn.ColumnName, _
                        0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))

                ' The grid is bound to the table's live DefaultView, so edits to the rows in
                ' mdsVendors appear in the grid without rebinding.
                Dim defaultView As System.Data.DataView = .DefaultView
                ' The initial order is by trade name, ascending.
                defaultView.Sort = .TRADENAMEColumn.ColumnName & " ASC"
                dgvVendors.DataSource = defaultView

                dgvVendors.Refresh()
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the monitor filter list from the vendors that have a monitor resource ID, then
    ''' selects SelectedValue if one is given and the "all monitors" entry otherwise.
    ''' </summary>
    Private Sub SetupMonitorResourceFilter(Optional ByVal SelectedValue As String = Nothing)

        'get distinct list of monitoring resourceid's against list of vendors
        Dim query As System.Data.EnumerableRowCollection(Of System.Data.DataRow) = _
            mdsVendors.Vendors.Copy.AsEnumerable

        ' The query runs over a copy of the table, so later edits to mdsVendors do not change the
        ' rows enumerated here.
        Dim distinctResult As Object = Nothing
        Dim iterator As Object = Nothing

        'iterate list and build dictionary
        Dim al As New Generic.Dictionary(Of String, String)

        With mdsVendors.Vendors
            ' Takes the distinct non-null monitor resource IDs and sorts them numerically. For
            ' example, rows with IDs 7, 3, 7 and null give 3 and 7.
            distinctResult = ( _
                From dt In query _
                Where Not (TypeOf dt.Item(.MonitorResourceIdColumn.ColumnName) Is DBNull) _
                Select dt.Field(Of Integer?)(.MonitorResourceIdColumn.ColumnName) _
                Distinct).OrderBy(Function(pg) pg) 'sort by value

            ' The two fixed entries are added first, so "< All Monitors >" is the first item in
            ' the combo and "< Not Scheduled >" the second.
            al.Add(ALL_ITEMS_STRINGID, ALL_RESOURCES_DESC)
            al.Add(NOTSCHEDULEDID, NOTSCHEDULEDID_DESC)

            ' Each ID becomes a string key. Continuing the example, the keys are "-1", "0", "3"
            ' and "7".
            For Each filterFieldId As Object In distinctResult
                If filterFieldId Is Nothing Then : Continue For : End If
                Dim intFilterFieldId As String = CStr(filterFieldId)

                ' Finds the rows with this ID and uses the monitor name from the first one as the
                ' display text.
                iterator = From dt In query _
                    Where dt.Field(Of Integer?)(.MonitorResourceIdColumn.ColumnName) = CInt(intFilterFieldId) _
                    Select dt.Field(Of String)(.NextMonitorColumn.ColumnName)
                For Each filterFieldDesc As Object In iterator
                    ' If that first row's monitor name is null, the loop exits before adding
                    ' anything, so the ID gets no entry.
                    If filterFieldDesc Is Nothing Then : Exit For : End If
                    Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                    'add desc/value to dictionary if it does not already exist
                    If Not al.ContainsKey(intFilterFieldId) Then
                        al.Add(intFilterFieldId, strFilterFieldDesc)
                    End If

                    Exit For ' exit if we find something
                Next
            Next
        End With

        'bind dictionary to combo box
        cboMonitoringResources.DataSource = New BindingSource(al, Nothing)
        ' Binding through a BindingSource over the dictionary exposes each KeyValuePair, so the
        ' combo shows Value and returns Key.
        cboMonitoringResources.DisplayMember = "Value"
        cboMonitoringResources.ValueMember = "Key"

        'If a value for the filter is passed, set the filter.
        If SelectedValue IsNot Nothing Then
            ' Any exception while selecting the requested key falls back to the "all monitors"
            ' entry.
            Try
                cboMonitoringResources.SelectedValue = SelectedValue
            Catch ex As Exception
                cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID
            End Try
        Else
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID
        End If

    End Sub

    ''' <summary>
    ''' Builds the peer group and vendor lists, and then either the area list or the ZIP and county
    ''' lists, depending on mGeographicAreaMode. Each list starts with its "all" entry selected.
    ''' </summary>
    Private Sub SetupComboBoxFilters()
        Dim query As System.Data.EnumerableRowCollection(Of System.Data.DataRow) = _
            mdsVendors.Vendors.Copy.AsEnumerable

        Dim distinctResult As Object = Nothing
        Dim iterator As Object = Nothing

        ' Peer group and area lists are keyed by Integer; the vendor, ZIP and county lists are
        ' keyed by String. Callers must set SelectedValue with the matching type of "all"
        ' constant.
        Dim al2 As New Generic.Dictionary(Of Integer, String)
        Dim al As New Generic.Dictionary(Of String, String)
        Dim al1 As New Generic.Dictionary(Of Integer, String)
        Dim al4 As New Generic.Dictionary(Of String, String)
        Dim al3 As New Generic.Dictionary(Of String, String)

        Try
            With mdsVendors.Vendors

                'Setup Peer Group Combo Box
                'get distinct list of peer group descriptions against list of vendors
                distinctResult = ( _
                    From dt In query _
                    Select dt.Field(Of String)(.PEERGROUPDESCRIPTIONColumn.ColumnName) _
                    Distinct).OrderBy(Function(pg) pg) 'sort by value

                'iterate list and build dictionary
                al2.Add(ALL_ITEMS_INTEGERID, ALL_PEERGROUPS_DESC)

                ' The lists are distinct by description, and each description is mapped to the ID
                ' found in the first matching row. If two peer group IDs share one description,
                ' only the first ID found gets an entry.
                For Each filterFieldDesc As Object In distinctResult
                    If filterFieldDesc Is Nothing Then : Continue For : End If
                    Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                    ' The ID is read as a non-nullable Integer from the first row with this
                    ' description.
                    iterator = From dt In query _
                        Where (dt.Field(Of String)(.PEERGROUPDESCRIPTIONColumn.ColumnName) = strFilterFieldDesc) _
                        Select dt.Field(Of Integer)(.PEERGROUPColumn.ColumnName)
                    For Each filterFieldId As Object In iterator
                        If filterFieldId Is Nothing Then : Exit For : End If
                        Dim strFilterFieldId As String = CStr(filterFieldId)

                        'add desc/id to dictionary if it does not already exist
                        If Not al2.ContainsKey(CInt(strFilterFieldId)) Then
                            ' ContainsKey prevents a duplicate-key exception when the same ID has
                            ' already been added under another description.
                            al2.Add(CInt(strFilterFieldId), strFilterFieldDesc)
                        End If

                        Exit For 'exit when we find one
                    Next
                Next

                'bind dictionary to combo box
                cboPeerGroups.DataSource = New BindingSource(al2, Nothing)
                ' Peer group values are Integers, so the handler compares them with
                ' ALL_ITEMS_INTEGERID.
                cboPeerGroups.DisplayMember = "Value"
                cboPeerGroups.ValueMember = "Key"
                ' Starts on "< All Peer Groups >" so the full vendor list shows at first.
                cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID 'Initialize the combo box to no skipping

                '***************************************************************************************
                'Setup Vendor Combo Box
                'get distinct list of vendors against list of vendors
                distinctResult = ( _
                    From dt In query _
                    Select dt.Field(Of String)(.TRADENAMEColumn.ColumnName) _
                    Distinct).OrderBy(Function(vendor) vendor) 'sort by vendor name

                'iterate list and build dictionary
                al.Add(ALL_ITEMS_STRINGID, ALL_VENDORS_DESC)

                ' Vendors are listed by distinct trade name, with the first vendor ID found as the
                ' key. Several locations that share a trade name therefore appear as one entry,
                ' which is why cboVendors_SelectedIndexChanged filters by trade name instead of by
                ' this ID.
                For Each filterFieldDesc As Object In distinctResult
                    If filterFieldDesc Is Nothing Then : Continue For : End If
                    Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                    ' Reads the vendor ID of the first row with this trade name.
                    iterator = From dt In query _
                        Where (dt.Field(Of String)(.TRADENAMEColumn.ColumnName) = strFilterFieldDesc) _
                        Select dt.Field(Of String)(.VENDORIDColumn.ColumnName)
                    For Each filterFieldId As Object In iterator
                        If filterFieldId Is Nothing Then : Exit For : End If
                        Dim strFilterFieldId As String = CStr(filterFieldId)

                        'add desc/id to dictionary if it does not already exist
                        If Not al.ContainsKey(strFilterFieldId) Then
                            ' A vendor ID already used for another name is not added a second
                            ' time.
                            al.Add(strFilterFieldId, strFilterFieldDesc)
                        End If

                        Exit For ' exit when we find one
                    Next
                Next

                'bind dictionary to combobox 
                cboVendors.DataSource = New BindingSource(al, Nothing)
                cboVendors.DisplayMember = "Value"
                cboVendors.ValueMember = "Key"
                cboVendors.SelectedValue = ALL_ITEMS_STRINGID 'Initialize the combo box to no skipping

                '***************************************************************************************
                'Setup Geographic Area Combo Box

                If (mGeographicAreaMode = VendorGeographicAreaMode.Area) Then
                    'get distinct list of area names against list of vendors
                    distinctResult = ( _
                        From dt In query _
                        Select dt.Field(Of String)(.AREANAMEColumn.ColumnName) _
                        Distinct).OrderBy(Function(area) area) 'sort by area name

                    'iterate list and build dictionary
                    al1.Add(ALL_ITEMS_INTEGERID, ALL_GEOAREAS_DESC)

                    ' A null area name is skipped here, so the unassigned entry appears only when
                    ' rows with area ID 0 carry a non-null area name.
                    For Each filterFieldDesc As Object In distinctResult
                        If filterFieldDesc Is Nothing Then : Continue For : End If
                        Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                        iterator = From dt In query _
                            Where (dt.Field(Of String)(.AREANAMEColumn.ColumnName) = strFilterFieldDesc) _
                            Select dt.Field(Of Integer)(.AREAIDColumn.ColumnName)

                        For Each filterFieldId As Object In iterator
                            If filterFieldId Is Nothing Then : Exit For : End If
                            Dim intFilterFieldId As Integer = CType(filterFieldId, Integer)

                            'add desc/id to dictionary if it does not already exist
                            If Not al1.ContainsKey(intFilterFieldId) Then
                                ' Area ID 0 is listed as "< Unassigned >" whatever name the row
                                ' has, and it also flags that some vendors have no area, which
                                ' cboGeographicAreas_Click uses.
                                If intFilterFieldId = 0 Then
                                    al1.Add(intFilterFieldId, UNASSIGN_DESC)
                                    ' remember that some vendors have no area
                                    mHasUnassignedVendors = True
                                Else
                                    al1.Add(intFilterFieldId, strFilterFieldDesc)
                                End If
                            End If

                            Exit For ' exit when we find one
                        Next
                    Next

                    'bind dictionary to cboGeographicAreas
                    cboGeographicAreas.DataSource = New BindingSource(al1, Nothing)
                    cboGeographicAreas.DisplayMember = "Value"
                    cboGeographicAreas.ValueMember = "Key"
                    cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID 'Initialize the combo box to no skipping
                Else
                    '***************************************************************************************
                    distinctResult = ( _
                        From dt In query _
                        Select dt.Field(Of String)(.PHYSICALZIPCODEColumn.ColumnName) _
                        Distinct).OrderBy(Function(zip) zip) 'sort by ZIP

                    ' ZIP codes serve as both key and display text, so no second lookup is needed.
                    al4.Add(ALL_ITEMS_STRINGID, ALL_ZIPS_DESC)

                    For Each filterFieldDesc As Object In distinctResult
                        If filterFieldDesc Is Nothing Then : Continue For : End If
                        ' Key and description are the same ZIP string. For example, "12345" is
                        ' stored under the key "12345".
                        Dim strFilterFieldId As String = CStr(filterFieldDesc)
                        Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                        'add desc/id to dictionary if it does not already exist
                        If Not al4.ContainsKey(strFilterFieldId) Then
                            al4.Add(strFilterFieldId, strFilterFieldDesc)
                        End If
                    Next

                    cboZip.DataSource = New BindingSource(al4, Nothing)
                    cboZip.DisplayMember = "Value"
                    cboZip.ValueMember = "Key"
                    cboZip.SelectedValue = ALL_ITEMS_STRINGID ' Initialize the combobox to no skipping

                    '***************************************************************************************
                    'get distinct list of counties against list of vendors
                    distinctResult = ( _
                        From dt In query _
                        Select dt.Field(Of String)(.COUNTYColumn.ColumnName) _
                        Distinct).OrderBy(Function(county) county) 'sort by county name

                    'iterate list and build dictionary
                    al3.Add(ALL_ITEMS_STRINGID, ALL_COUNTIES_DESC)

                    ' Counties are listed by distinct name and keyed by the county code from the
                    ' first row with that name; the county handler then filters on the code.
                    For Each filterFieldDesc As Object In distinctResult
                        If filterFieldDesc Is Nothing Then : Continue For : End If
                        Dim strFilterFieldDesc As String = CStr(filterFieldDesc)

                        ' Reads the county code of the first row with this county name.
                        iterator = From dt In query _
                            Where (dt.Field(Of String)(.COUNTYColumn.ColumnName) = strFilterFieldDesc) _
                            Select dt.Field(Of String)(.COUNTYCDColumn.ColumnName)

                        For Each filterFieldId As Object In iterator
                            If filterFieldId Is Nothing Then : Exit For : End If
                            Dim strFilterFieldId As String = CStr(filterFieldId)

                            'add desc/id to dictionary if it does not already exist
                            If Not al3.ContainsKey(strFilterFieldId) Then
                                al3.Add(strFilterFieldId, strFilterFieldDesc)
                            End If

                            Exit For ' exit when we find one
                        Next
                    Next

                    'bind dictionary to cboCounty
                    cboCounties.DataSource = New BindingSource(al3, Nothing)
                    cboCounties.DisplayMember = "Value"
                    cboCounties.ValueMember = "Key"
                    cboCounties.SelectedValue = ALL_ITEMS_STRINGID 'Initialize the combo box to no skipping
                End If
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Only the local references are cleared; each combo's BindingSource keeps its own
            ' reference to its dictionary.
            query = Nothing
            al2 = Nothing
            al = Nothing
            al1 = Nothing
            al4 = Nothing
            al3 = Nothing
            distinctResult = Nothing
            iterator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Detaches every filter handler before code changes combo selections or data sources. It must
    ''' be paired with EnableHandlers, and removing a handler that is not attached has no effect.
    ''' </summary>
    Private Sub DisableHandlers()
        Try
            RemoveHandler cboPeerGroups.SelectedIndexChanged, AddressOf cboPeerGroups_SelectedIndexChanged
            RemoveHandler cboVendors.SelectedIndexChanged, AddressOf cboVendors_SelectedIndexChanged
            RemoveHandler cboZip.SelectedIndexChanged, AddressOf cboZip_SelectedIndexChanged
            RemoveHandler cboGeographicAreas.SelectedIndexChanged, AddressOf cboGeographicAreas_SelectedIndexChanged
            RemoveHandler cboCounties.SelectedIndexChanged, AddressOf cboCounties_SelectedIndexChanged
            RemoveHandler cboMonitoringResources.SelectedIndexChanged, AddressOf cboMonitoringResources_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Re-attaches the filter handlers. Calling this twice without a DisableHandlers in between
    ''' would attach each handler twice and run each filter twice per change.
    ''' </summary>
    Private Sub EnableHandlers()
        Try
            AddHandler cboPeerGroups.SelectedIndexChanged, AddressOf cboPeerGroups_SelectedIndexChanged
            AddHandler cboVendors.SelectedIndexChanged, AddressOf cboVendors_SelectedIndexChanged
            AddHandler cboZip.SelectedIndexChanged, AddressOf cboZip_SelectedIndexChanged
            AddHandler cboGeographicAreas.SelectedIndexChanged, AddressOf cboGeographicAreas_SelectedIndexChanged
            AddHandler cboCounties.SelectedIndexChanged, AddressOf cboCounties_SelectedIndexChanged
            AddHandler cboMonitoringResources.SelectedIndexChanged, AddressOf cboMonitoringResources_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the vendor dataset and rebuilds the grid and every filter list with handlers
    ''' detached.
    ''' </summary>
    Private Sub RefreshDataGridView()
        Try
            DisableHandlers()

            ' Replaces the shared dataset; the filter rebuild below reads this new instance.
            mdsVendors = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorsForMonitoring

            Dim defaultView As System.Data.DataView = mdsVendors.Vendors.DefaultView
            ' Sorts by next visit, newest first, then binds a table produced by ToTable. The grid
            ' rows are therefore a detached snapshot, not the rows of mdsVendors.
            defaultView.Sort = mdsVendors.Vendors.NextVisitColumn.ColumnName & " DESC"
            dgvVendors.DataSource = defaultView.ToTable

            dgvVendors.Refresh()

            ' Rebuilding the lists resets each filter to "all", which matches the unfiltered grid
            ' just bound.
            SetupComboBoxFilters()
            SetupMonitorResourceFilter(Nothing)

            EnableHandlers()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' The setup order matters. DetermineAreaMode must run before SetupComboBoxFilters, and
    ''' ConfigureVendorsDataGrid must run first to load mdsVendors, which the filter builders read.
    ''' All of it runs with handlers detached.
    ''' </summary>
    Private Sub frmMonitoringVisitManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Set the Dialog icon
            If String.IsNullOrEmpty(Me.Text) Then Me.Text = mDialogText
            ' Replaces the designer icon only when the constructor received no icon.
            If mUseDefaultIcon Then Me.Icon = ResourceManager.GetIcon(4170D)

            ' Help File Setup
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            ' Sets up F1 help for the form to open a topic by ID from the help file, which lies
            ' one folder above the application base directory.
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "23900")

            ' Detaches the handlers so that binding and pre-selecting the combos below does not
            ' trigger filtering.
            DisableHandlers()

            'determine geographic area mode
            DetermineAreaMode()

            ' Setup + load data grid
            ConfigureVendorsDataGrid()

            'Setup Filters
            SetupComboBoxFilters()
            ' Nothing selects the "all monitors" entry.
            SetupMonitorResourceFilter(Nothing)

            ' From here on, user changes to any combo filter the grid.
            EnableHandlers()

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Closes with a Cancel result.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Schedules visits for each selected grid row in turn, one modal dialog per vendor. It then
    ''' refreshes the monitor filter list if any dialog was confirmed.
    ''' </summary>
    Private Sub btnSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchedule.Click

        ' The wait cursor is restored in the Finally block, even when an exception occurs.
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim DateChanged As Boolean = False
            ' Without a selection, only the message below is shown.
            If dgvVendors.SelectedRows.Count > 0 Then
                Dim currentCount As Integer = 0
                Dim monitorResourceIdChanged As Boolean = False
                ' currentCount and TotalVendors let each dialog show its position, for example
                ' vendor 2 of 3.
                For Each row As DataGridViewRow In dgvVendors.SelectedRows
                    currentCount += 1
                    ' need to display on the dialog information about the vendors for monitoring
                    Dim frmScheduleMonitoringVisit As WIC.Windows.Vendor.frmScheduleMonitoringVisit = Nothing
                    Try
                        frmScheduleMonitoringVisit = New WIC.Windows.Vendor.frmScheduleMonitoringVisit
                        With frmScheduleMonitoringVisit
                            ' The dialog gets the shared dataset together with this row's vendor
                            ' ID, name and schedule ID, and starts in Add mode.
                            .dsVendors = Me.mdsVendors
                            .VendorCounter = currentCount
                            .TotalVendors = dgvVendors.SelectedRows.Count
                            .VendorID = CStr(row.Cells(mdsVendors.Vendors.VENDORIDColumn.ColumnName).Value)
                            .VendorName = CStr(row.Cells(mdsVendors.Vendors.TRADENAMEColumn.ColumnName).Value)
                            .ScheduleID = CInt(row.Cells(mdsVendors.Vendors.SCHEDULEIDColumn.ColumnName).Value)
                            .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                            .ParentId = -1
                            .CheckPreConditionsOK()
                        End With

                        ' The dialog gets its own clone of this form's icon.
                        frmScheduleMonitoringVisit.Icon = CType(If(Me.Icon IsNot Nothing, Me.Icon.Clone, Nothing), Drawing.Icon)
                        Dim resourceId As Object = row.Cells(mdsVendors.Vendors.MonitorResourceIdColumn.ColumnName).Value
                        ' Concatenating with "" turns DBNull or Nothing into an empty string, so a
                        ' vendor without a monitor passes Nothing instead of DBNull.
                        frmScheduleMonitoringVisit.MonitorResourceId = If(String.IsNullOrEmpty("" & resourceId), Nothing, resourceId) 'will be set later from dialog
                        ' A row that already has a next visit date switches the dialog to View
                        ' mode, using the schedule ID from the underlying typed row.
                        If row.Cells(mdsVendors.Vendors.NextVisitColumn.ColumnName).Value IsNot DBNull.Value Then
                            frmScheduleMonitoringVisit.ScheduleID = CType(row.DataBoundItem.Row, WIC.Vendor.dsMonitoringVisit.VendorsRow).SCHEDULEID
                            frmScheduleMonitoringVisit.FormMode = WIC.Windows.Common.FormModeTypeEnum.View
                        End If

                        ' Only an OK result changes data; any other result leaves the row
                        ' untouched and moves on to the next selected row.
                        If frmScheduleMonitoringVisit.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            DateChanged = True
                            'update dataset
                            With CType(row.DataBoundItem.Row, WIC.Vendor.dsMonitoringVisit.VendorsRow)
                                ' Updates the row the grid is bound to, so the grid shows the new
                                ' schedule straight away.
                                .SCHEDULEID = frmScheduleMonitoringVisit.ScheduleID
                                .NextVisit = frmScheduleMonitoringVisit.ScheduleDate
                                .MonitorResourceId = frmScheduleMonitoringVisit.MonitorResourceId
                                .NextMonitor = frmScheduleMonitoringVisit.MonitorResource
                            End With
                            ' After filtering, the grid is bound to a copy of the table, so its
                            ' row may not belong to mdsVendors. This loop also updates the first
                            ' row in mdsVendors with the same vendor ID, which keeps the shared
                            ' dataset current for later filters.
                            For Each vendor As WIC.Vendor.dsMonitoringVisit.VendorsRow In mdsVendors.Vendors
                                If vendor.VENDORID = frmScheduleMonitoringVisit.VendorID Then
                                    vendor.SCHEDULEID = frmScheduleMonitoringVisit.ScheduleID
                                    vendor.NextVisit = frmScheduleMonitoringVisit.ScheduleDate
                                    vendor.MonitorResourceId = frmScheduleMonitoringVisit.MonitorResourceId
                                    vendor.NextMonitor = frmScheduleMonitoringVisit.MonitorResource
                                    Exit For
                                End If
                            Next
                        End If
                    Finally
                        ' Each dialog is disposed before the next one opens, including when an
                        ' exception leaves the loop.
                        If frmScheduleMonitoringVisit IsNot Nothing Then
                            frmScheduleMonitoringVisit.Dispose()
                            frmScheduleMonitoringVisit = Nothing
                        End If
                    End Try

                Next

                ' The list is rebuilt only when at least one dialog returned OK, so new monitor
                ' names appear in the filter.
                If DateChanged Then
                    ' Marks the edited rows as unchanged.
                    mdsVendors.AcceptChanges()
                    Dim resourceId As String = Nothing
                    ' Index 0 is the "all monitors" entry added first, so a specific selection is
                    ' remembered only for a later entry.
                    If Me.cboMonitoringResources.SelectedIndex > 0 Then
                        resourceId = Me.cboMonitoringResources.SelectedValue
                    End If
                    ' With handlers detached, the rebuild changes neither the current grid view
                    ' nor the other filters.
                    DisableHandlers()
                    SetupMonitorResourceFilter(resourceId)
                    EnableHandlers()
                End If
            Else
                ' Shown only when no grid row is selected.
                MsgBox("Please select at least one Vendor to schedule.", MsgBoxStyle.Critical, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows only vendors in the chosen peer group and resets every other filter to "all".
    ''' </summary>
    Private Sub cboPeerGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeerGroups.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Events raised while the combo cannot take focus are ignored, which covers changes
            ' made while the form is not yet shown or while the control is hidden or disabled.
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            ' Handlers are detached so that resetting the other combos below does not start their
            ' own filtering.
            DisableHandlers()

            ' Filters are exclusive: choosing one sets every other combo back to its "all" entry.
            cboVendors.SelectedValue = ALL_ITEMS_STRINGID
            cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID
            cboZip.SelectedValue = ALL_ITEMS_STRINGID
            cboCounties.SelectedValue = ALL_ITEMS_STRINGID
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID

            ' A new view is built over a fresh copy of the table, so no earlier filter carries
            ' over.
            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView
            viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter

            ' The peer group value is an Integer key. For example, a key of 4 gives a row filter
            ' on the peer group column equal to '4'.
            If (cboPeerGroups.SelectedValue) <> ALL_ITEMS_INTEGERID Then
                viewVendors.RowFilter &= mdsVendors.Vendors.PEERGROUPColumn.ColumnName & " = '" & cboPeerGroups.SelectedValue & "' "
            End If

            ' The copied view has no sort set, so filtered rows appear in table order, not sorted
            ' by trade name.
            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Shows only vendors whose trade name matches the chosen entry and resets the other filters.
    ''' </summary>
    Private Sub cboVendors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVendors.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            DisableHandlers()

            cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID
            cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID
            cboZip.SelectedValue = ALL_ITEMS_STRINGID
            cboCounties.SelectedValue = ALL_ITEMS_STRINGID
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID

            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView
            viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter

            ' The vendor filter matches on the displayed trade name, so every location sharing
            ' that name is shown.
            If (cboVendors.SelectedValue) <> ALL_ITEMS_STRINGID Then
                ' The display text is used instead of the key, and each single quote is doubled so
                ' the literal stays valid in the row filter. For example, O'Neil becomes
                ' 'O''Neil'.
                viewVendors.RowFilter &= mdsVendors.Vendors.TRADENAMEColumn.ColumnName & " = '" & cboVendors.GetItemText(cboVendors.SelectedItem).Replace("'", "''") & "' "
            End If

            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows only vendors in the chosen area and resets the other filters.
    ''' </summary>
    Private Sub cboGeographicAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGeographicAreas.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            DisableHandlers()

            cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID
            cboVendors.SelectedValue = ALL_ITEMS_STRINGID
            cboZip.SelectedValue = ALL_ITEMS_STRINGID
            cboCounties.SelectedValue = ALL_ITEMS_STRINGID
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID


            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView
            viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter

            If (cboGeographicAreas.SelectedValue) <> ALL_ITEMS_INTEGERID Then
                ' The area key is an Integer, so it is compared without quotes. For example,
                ' choosing "< Unassigned >" filters on area ID = 0.
                viewVendors.RowFilter &= mdsVendors.Vendors.AREAIDColumn.ColumnName & " = " & cboGeographicAreas.SelectedValue
            End If

            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' On the first click, if SetupComboBoxFilters found any vendor with area ID 0, tells the user
    ''' that some vendors have no area.
    ''' </summary>
    Private Sub cboGeographicAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGeographicAreas.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            ' Both flags are needed: one says there is something to report, the other stops a
            ' repeat message.
            If mHasUnassignedVendors AndAlso Not mUnassignedWarningDisplayed Then
                MsgBox("Not all Vendors are assigned to a geographical area.  Please assign an area in Geographic Area Management.", MsgBoxStyle.Information, Me.Text)
                mUnassignedWarningDisplayed = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows only vendors with the chosen physical ZIP code and resets the other filters.
    ''' </summary>
    Private Sub cboZip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZip.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            DisableHandlers()

            cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID
            cboVendors.SelectedValue = ALL_ITEMS_STRINGID
            cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID
            cboCounties.SelectedValue = ALL_ITEMS_STRINGID
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID

            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView
            viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter

            If (cboZip.SelectedValue) <> ALL_ITEMS_STRINGID Then
                ' The ZIP key is the ZIP text itself, compared as a quoted string.
                viewVendors.RowFilter &= mdsVendors.Vendors.PHYSICALZIPCODEColumn.ColumnName & " = '" & cboZip.SelectedValue & "' "
            End If

            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows only vendors in the chosen county and resets the other filters.
    ''' </summary>
    Private Sub cboCounties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounties.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            DisableHandlers()

            cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID
            cboVendors.SelectedValue = ALL_ITEMS_STRINGID
            cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID
            cboZip.SelectedValue = ALL_ITEMS_STRINGID
            cboMonitoringResources.SelectedValue = ALL_ITEMS_STRINGID

            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView
            viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter

            If (cboCounties.SelectedValue) <> ALL_ITEMS_STRINGID Then
                ' Filters on the county code that SetupComboBoxFilters stored as the key, not on
                ' the county name shown in the list.
                viewVendors.RowFilter &= mdsVendors.Vendors.COUNTYCDColumn.ColumnName & " = '" & cboCounties.SelectedValue & "' "
            End If

            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows vendors assigned to the chosen monitor, or vendors with none, and resets the other
    ''' filters.
    ''' </summary>
    Private Sub cboMonitoringResources_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonitoringResources.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A Nothing sender bypasses the focus guard, so the filter runs even without a combo
            ' as the sender.
            If sender IsNot Nothing _
                AndAlso Not DirectCast(sender, ComboBox).CanFocus Then : Exit Sub : End If

            DisableHandlers()

            cboPeerGroups.SelectedValue = ALL_ITEMS_INTEGERID
            cboVendors.SelectedValue = ALL_ITEMS_STRINGID
            cboGeographicAreas.SelectedValue = ALL_ITEMS_INTEGERID
            cboZip.SelectedValue = ALL_ITEMS_STRINGID
            cboCounties.SelectedValue = ALL_ITEMS_STRINGID

            Dim viewVendors As System.Data.DataView = mdsVendors.Vendors.Copy.DefaultView

            ' The selected key is read as a String, to match the string keys built in
            ' SetupMonitorResourceFilter.
            Select Case CType(cboMonitoringResources.SelectedValue, String)
                Case "0"
                    ' "0" is the "not scheduled" key and selects the rows whose monitor resource
                    ' ID is null.
                    viewVendors.RowFilter = mdsVendors.Vendors.MonitorResourceIdColumn.ColumnName & " IS NULL"
                Case ALL_ITEMS_STRINGID
                    viewVendors.RowFilter = "" 'need this to bring back non matching rows from previous filter
                    ' Only the "all" case restores trade-name order; the other cases leave the
                    ' copied view unsorted.
                    viewVendors.Sort = mdsVendors.Vendors.TRADENAMEColumn.ColumnName & " ASC"
                Case Else
                    ' Compares the monitor resource ID with the key as a quoted string. For
                    ' example, key "7" keeps the rows whose ID equals '7'.
                    viewVendors.RowFilter &= mdsVendors.Vendors.MonitorResourceIdColumn.ColumnName & " = '" & cboMonitoringResources.SelectedValue & "' "
            End Select

            dgvVendors.DataSource = viewVendors

            EnableHandlers()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
