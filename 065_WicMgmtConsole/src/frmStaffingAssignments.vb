' Runs a modal dialog that edits one staff member's role assignments at a single clinic location.
' Before showing it, the caller sets the mode, user name, location, comma-separated role names and
' ids, and the user's location-role items. Load fills the location combo from the security service
' and rebuilds the role collection from the two strings. Picking a location instead rebuilds the
' roles from the location-role items for that location. Add, View, Edit and Delete all work on the
' in-memory collection that the grid binds to. OK only validates and closes, so the caller reads
' LocationId, RoleIds and RoleNames back afterwards.
Option Explicit On

Imports System.Collections.Generic
Imports System.Text
Imports WIC.Windows.Common.SecurityUtils
Imports WIC.Shared.Security
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Common

Public Class frmStaffingAssignments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Data Members"

    ''' <summary>
    ''' Decides which buttons are enabled and whether the location combo and OK button are usable.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Location to preselect on Load when the mode is not Add; the LocationId getter reads the
    ''' combo instead of this field.
    ''' </summary>
    Private mLocationId As Integer
    Private mUserName As String
    ''' <summary>
    ''' Role collection bound to the grid and read back by RoleNames and RoleIds; Add replaces it
    ''' with the roles dialog's result, and a location change clears and refills it.
    ''' </summary>
    Private mRoles As New WIC.Security.Roles
    Private mSelectedRoles As New WIC.Security.Roles
    ''' <summary>
    ''' Grid row last reported by SelectionChanged; OpenRoleProfile uses it to pick the role to
    ''' show.
    ''' </summary>
    Private RowIndex As Integer
    ''' <summary>
    ''' Shared by the three validation methods, each of which clears it first so only its own
    ''' problems are reported.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUserId As String
    ''' <summary>
    ''' Parallel arrays split from the RoleNames and RoleIds setters; Load pairs them by index, so
    ''' both must list the same roles in the same order.
    ''' </summary>
    Private mRoleNames() As String
    Private mRoleIds() As String
    Private mRoleIdString As String
    ''' <summary>
    ''' Must be set before the user picks a location, because the combo handler searches it.
    ''' </summary>
    Private mUserLocationRoleListItems As WIC.Security.UserLocationRoleListItems

    Private Const WindowsTitle As String = "Staffing Assignment for"
    ''' <summary>
    ''' A DataGrid applies a table style only when MappingName equals the bound list's name, which
    ''' for a bound collection is its type name, here Roles.
    ''' </summary>
    Private Const TableMappingName As String = "Roles"

    'Const for adding columns to datagrids
    Private Const RoleNameMappingColumn As String = "Name"
    Private Const RoleNameHeaderText As String = "Name"
    Private Const RoleNameColumnWidth As Integer = 380
    Private Const ClerkRoleName As String = "CLERK"

#End Region

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Methods Criteria"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Also drives the window title, so it must not be Nothing before Load; an empty or blank name
    ''' gives the "[New User]" title.
    ''' </summary>
    Public Property UserName() As String
        Get
            Return mUserName
        End Get
        Set(ByVal Value As String)
            mUserName = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the combo's current value, not the value that was set; the setter only
    ''' records which location to preselect on Load.
    ''' </summary>
    Public Property LocationId() As Integer
        Get
            Return CType(cboLocation.SelectedValue, Integer)
        End Get
        Set(ByVal Value As Integer)
            mLocationId = Value
        End Set
    End Property
    ''' <summary>
    ''' Display text of the combo, which is the clinic name.
    ''' </summary>
    Public ReadOnly Property LocationName() As String
        Get
            Return cboLocation.Text
        End Get
    End Property
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter joins the current role names with ", ". The setter splits on commas only and Load
    ''' trims each part, so "Clerk, Nurse" becomes Clerk and Nurse.
    ''' </summary>
    Public Property RoleNames() As String
        Get
            Dim intRoles As New StringBuilder

            For Each oRole As Role In mRoles
                If intRoles.Length > 0 Then
                    intRoles.Append(", ")
                End If
                intRoles.Append(oRole.Name)
            Next

            Return intRoles.ToString
        End Get
        Set(ByVal Value As String)
            mRoleNames = Value.Split(New Char() {","c})
        End Set
    End Property
    ''' <summary>
    ''' The getter joins role ids with "," and no space, so roles 3 and 7 give "3,7". The setter
    ''' keeps the raw string and also splits it for Load.
    ''' </summary>
    Public Property RoleIds() As String
        Get
            Dim intRoles As New StringBuilder

            For Each oRole As Role In mRoles
                If intRoles.Length > 0 Then
                    intRoles.Append(",")
                End If
                intRoles.Append(oRole.RoleId)
            Next

            Return intRoles.ToString
        End Get
        Set(ByVal Value As String)
            mRoleIdString = Value
            mRoleIds = Value.Split(New Char() {","c})
        End Set
    End Property
    Public Property UserLocationRoleListItems() As UserLocationRoleListItems
        Get
            Return mUserLocationRoleListItems
        End Get
        Set(ByVal Value As UserLocationRoleListItems)
            mUserLocationRoleListItems = Value
        End Set
    End Property
#End Region

#Region "Methods Internal"

    ''' <summary>
    ''' Sets the title, fills the location combo, then enables buttons from the role count at that
    ''' moment and applies the mode rules.
    ''' </summary>
    Private Sub OnSetControlValues()
        ' Title of the window with the user chosen
        Dim strTitle As StringBuilder = New StringBuilder

        ' Trim needs a non-Nothing user name, which is why UserName must be set before the form
        ' loads.
        If mUserName.Trim.Length = 0 Then
            With strTitle
                .Append(WindowsTitle)
                .Append(" ")
                .Append("[New User]")
            End With
        Else
            With strTitle
                .Append(WindowsTitle)
                .Append(" ")
                .Append(mUserName)
            End With
        End If
        Me.Text = strTitle.ToString

        'Fill combos
        LoadLocations()

        'enable appropriate controls
        If mRoles.Count > 0 Then
            btnView.Enabled = True
            ' Edit and Delete are allowed in every mode except View; View is allowed whenever a
            ' role exists.
            btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
            btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
        Else
            btnView.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

        ' View mode turns the form read-only and relabels Cancel as Close. Modify locks the combo
        ' so the assignment stays at its original location.
        Select Case FormMode
            Case WIC.Windows.Common.FormModeTypeEnum.View
                btnAdd.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
            Case WIC.Windows.Common.FormModeTypeEnum.Modify
                cboLocation.Enabled = False
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Gets every location as XML from the security service and translates it into a Locations
    ''' collection. It sorts them by clinic name, filters them in Add mode, and binds the combo. Any
    ''' failure is shown to the user and leaves the combo unbound.
    ''' </summary>
    Private Sub LoadLocations()

        Dim locationList As New Locations
        Dim strOut As String
        Dim tr As New DRALENIA.BPDS.DataAccess.Translator
        Dim appMgr As New ApplicationManager

        Try
            strOut = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetLocations("")
            tr.fromXML(strOut, locationList)

            locationList.Sort("ClinicName")

            ' Only in Add mode and only with this permission, locations whose agency and clinic
            ' pair is missing from the clinic list are hidden. The state office's agency is always kept.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, _
                    FeatureTypeEnum.uclsTreeLocation_Staff_Assignments_Inactivate_LocationWithFutureEndDate) Then

                    Dim dataSyncServicesMIMETOAgent As New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
                    Dim aclinics As Ralrivel.DataSynchronizationMIMETO.MIMETO_Clinics = dataSyncServicesMIMETOAgent.MIMETO_ClinicsGetAll(True)
                    ' Locations to drop are gathered first and removed in a second loop, so
                    ' locationList is not changed while it is being iterated.
                    Dim inactivate As New Locations
                    For Each l As Location In locationList
                        ' The state office's agency is skipped before the clinic lookup, so its
                        ' locations always stay.
                        If l.AgencyId = WIC.LocalCache.BusinessRules.StateOfficeAgencyId() Then Continue For
                        ' Keeps a location only when its agency and clinic id pair is in the full
                        ' clinic list.
                        If Not aclinics.IsInList(l.AgencyId, l.ClinicId) Then inactivate.Add(l)
                    Next

                    For Each l As Location In inactivate
                        locationList.Remove(l)
                    Next

                End If
            End If

            ' The handler is detached while binding so that setting DataSource and SelectedIndex
            ' does not rebuild the roles for a location nobody chose. It is attached again
            ' afterwards.
            RemoveHandler cboLocation.SelectedIndexChanged, AddressOf cboLocation_SelectedIndexChanged
            ' With no locations the combo stays unbound and empty.
            If locationList.Count > 0 Then
                With cboLocation
                    ' A new BindingContext gives the combo its own currency manager, separate from
                    ' the form's.
                    .BindingContext = New BindingContext
                    .DataSource = locationList
                    .DisplayMember = "ClinicName"
                    .ValueMember = "LocationId"
                    ' Starts with nothing selected, so the user must choose a location, which
                    ' Verify enforces.
                    .SelectedIndex = -1
                End With
            End If
            AddHandler cboLocation.SelectedIndexChanged, AddressOf cboLocation_SelectedIndexChanged

        Catch oExcept As Exception
            HandleException(oExcept, Me.Text)
        Finally
            appMgr = Nothing
            tr = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Gives the grid one left-aligned Name column that spans the grid's full width, hides the row
    ''' headers and turns off navigation into child rows.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        ' Create a DataGridTableStyle for the datagrids
        Dim DatagridTableStyle As New DataGridTableStyle

        ' Hide the row headers.
        DatagridTableStyle.RowHeadersVisible = False

        ' Set datagrid mapping
        DatagridTableStyle.MappingName = TableMappingName

        AddColumnToTableStyle(DatagridTableStyle, _
        RoleNameMappingColumn, RoleNameHeaderText, dgRoles.Width, _
        String.Empty, HorizontalAlignment.Left, False)

        dgRoles.TableStyles.Add(DatagridTableStyle)
        dgRoles.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Checks the conditions for OK: a location must be chosen and the grid must show at least one
    ''' role. It throws FormVerificationException with every broken rule, so the caller's handler
    ''' reports them all at once.
    ''' </summary>
    Private Sub Verify()
        ClearHalo()
        mBrokenRules.Clear()

        If cboLocation.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, _
            ResourceManager.GetString(10603D, lblLocation.Text), String.Empty, _
            cboLocation.Tag)
        End If

        ' Counts the rows currently displayed, so an empty or unbound grid fails this check.
        If dgRoles.VisibleRowCount = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, _
            ResourceManager.GetString(10604D, grpStaffingAssignments.Text), String.Empty, _
            dgRoles.Tag)
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Runs before opening the roles dialog, so roles can only be added once a location is chosen;
    ''' the role-count check is not needed here.
    ''' </summary>
    Private Sub VerifyForAddRole()
        ClearHalo()
        mBrokenRules.Clear()

        If cboLocation.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, _
            ResourceManager.GetString(10603D, CStr(cboLocation.Tag)), String.Empty, _
            cboLocation.Tag)
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Guards View, Edit and Delete by throwing when no grid row is selected, so those handlers
    ''' never act without a chosen row.
    ''' </summary>
    Private Sub IsRoleSelected()
        ClearHalo()

        mBrokenRules.Clear()
        If dgRoles.SelectedRowCount <= 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, _
            ResourceManager.GetString(10603D, grpStaffingAssignments.Text), String.Empty, _
            dgRoles.Tag)
        End If
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Only validates. On success it returns OK and closes so the caller can read the properties;
    ''' on failure the message is shown and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim oNewUser As New WIC.Security.UserLocationRoleListItem

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the combo must be filled by OnSetControlValues before a location can be
    ''' preselected, and the table style must be added before roles are bound.
    ''' </summary>
    Private Sub frmStaffingAssignments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICMgmt)
            Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.WICStaffingAssignmentsIcon, ResourceManager.IconDimension.Large)

            OnSetControlValues()

            'add columns to datagrid
            AddColumnsToGrid()

            ' In Add mode nothing is preselected and no role buttons work until a location is
            ' picked.
            If FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                cboLocation.SelectedIndex = -1
                btnView.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Else
                ' Comparing with Nothing compares with 0, so location id 0 is treated as no
                ' location and nothing is preselected.
                If mLocationId <> Nothing Then
                    ' With the handler detached, preselecting does not replace the caller's roles
                    ' with a lookup in the location-role items.
                    RemoveHandler cboLocation.SelectedIndexChanged, AddressOf cboLocation_SelectedIndexChanged
                    cboLocation.SelectedValue = mLocationId
                    AddHandler cboLocation.SelectedIndexChanged, AddressOf cboLocation_SelectedIndexChanged
                End If

                ' mRoleNames must already be set in any mode but Add. Ids are matched by position,
                ' so RoleNames "Clerk, Nurse" with RoleIds "3,7" gives Clerk with id 3 and Nurse
                ' with id 7.
                If mRoleNames.Length > 0 Then
                    For intCounter As Integer = 0 To mRoleNames.Length - 1
                        Dim oRole As New Role
                        oRole.Name = mRoleNames(intCounter).Trim
                        ' Convert.ToInt32 throws for a non-numeric id, and mRoleIds must hold at
                        ' least as many entries as mRoleNames.
                        oRole.RoleId = Convert.ToInt32(mRoleIds(intCounter).Trim)
                        mRoles.Add(oRole)
                    Next

                    dgRoles.BindingContext = New BindingContext
                    dgRoles.Refresh()
                    dgRoles.DataSource = mRoles
                    dgRoles.Select(0)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Hands the current roles to the roles dialog. On OK it replaces mRoles with the returned
    ''' collection, sorts it by name, rebinds it and recomputes the buttons. The dialog is disposed
    ''' in Finally whatever the outcome.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim frmRoles As New frmRoles

        Me.Cursor = Cursors.WaitCursor
        Try
            VerifyForAddRole()

            frmRoles.ClinicName = cboLocation.Text
            frmRoles.Roles = mRoles
            frmRoles.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
            If (frmRoles.ShowDialog = DialogResult.OK) Then
                mRoles = frmRoles.Roles
                dgRoles.BindingContext = New BindingContext
                mRoles.Sort("Name")
                dgRoles.DataSource = mRoles
                dgRoles.Refresh()

                If dgRoles.VisibleRowCount > 0 Then
                    dgRoles.Select(0)
                    btnView.Enabled = True
                    btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                    btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                Else
                    btnView.Enabled = False
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            frmRoles.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Has no Catch, so a verification failure or any other error reaches the calling button
    ''' handler, which shows it; the cursor is still restored in Finally. The role opened is the one
    ''' at RowIndex.
    ''' </summary>
    Sub OpenRoleProfile(ByVal Mode As WIC.Windows.Common.FormModeTypeEnum)
        Try
            Me.Cursor = Cursors.WaitCursor

            IsRoleSelected()
            Using RoleProfile As New WicMgmtConsole.frmRoleProfile(mRoles(RowIndex), Mode)

                RoleProfile.txtRoleName.Text = mRoles(RowIndex).Name
                RoleProfile.txtDescription.Text = ""

                If RoleProfile.ShowDialog = DialogResult.OK Then
                    ' Only Modify writes the returned role back over the same index and re-sorts
                    ' the list; a View result changes nothing.
                    If Mode = WIC.Windows.Common.FormModeTypeEnum.Modify Then
                        mRoles(RowIndex) = RoleProfile.Role
                        dgRoles.BindingContext = New BindingContext
                        mRoles.Sort("Name")
                        dgRoles.DataSource = mRoles
                        dgRoles.Refresh()

                        If dgRoles.VisibleRowCount > 0 Then
                            dgRoles.Select(0)
                            btnView.Enabled = True
                            btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                            btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                        Else
                            btnView.Enabled = False
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                        End If
                    End If
                End If
            End Using
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            OpenRoleProfile(WIC.Windows.Common.FormModeTypeEnum.Modify)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            OpenRoleProfile(WIC.Windows.Common.FormModeTypeEnum.View)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Asks for confirmation and then removes the role at the grid's current cell row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            'get index of row to delete
            IsRoleSelected()

            If AskQuestion(ResourceManager.GetString(10617D, "delete", "Role"), _
            Me.Text) = DialogResult.Yes Then

                If mRoles.Count > 0 Then
                    ' A role that is still new is removed from the collection outright, while an
                    ' existing role goes through the collection's Delete instead.
                    If mRoles(dgRoles.CurrentCell.RowNumber).IsNew Then
                        mRoles.RemoveAt(dgRoles.CurrentCell.RowNumber)
                    Else
                        mRoles.Delete(dgRoles.CurrentCell.RowNumber)
                    End If
                    dgRoles.BindingContext = New BindingContext
                    dgRoles.DataSource = mRoles
                    If mRoles.Count > 0 Then
                        dgRoles.Select(0)
                    Else
                        ' After the last role goes the grid is unbound so it shows nothing.
                        dgRoles.DataSource = Nothing
                    End If
                End If

                If mRoles.Count > 0 Then
                    btnView.Enabled = True
                    btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                    btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                Else
                    btnView.Enabled = False
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Records the row for OpenRoleProfile and recomputes the button states on every selection
    ''' change.
    ''' </summary>
    Private Sub dgRoles_SelectionChanged() Handles dgRoles.SelectionChanged

        RowIndex = dgRoles.CurrentCell.RowNumber
        If dgRoles.VisibleRowCount > 0 Then
            btnView.Enabled = True
            btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
            btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
        Else
            btnView.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Serves as the Close button in View mode and returns Cancel in every mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds mRoles from the location-role items whose LocationId equals the combo's value. Each
    ''' role id is added only once, so items with roles 3, 3 and 7 give two roles. The roles are
    ''' then sorted by name, rebound and the buttons recomputed. Errors are rethrown to whoever
    ''' raised the event instead of being shown here.
    ''' </summary>
    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLocation.SelectedIndexChanged

        Dim oLocationFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim oLocationRoles As New WIC.Security.UserLocationRoleListItems
        Dim blnRoleExist As Boolean = False

        Try
            ' Reuses the existing collection when there is one, so the object the grid already
            ' knows is emptied and refilled.
            If mRoles Is Nothing Then
                mRoles = New WIC.Security.Roles
            Else
                mRoles.Clear()
            End If

            oLocationFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocationId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
            cboLocation.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And)

            oLocationRoles = CType(mUserLocationRoleListItems.Search(oLocationFilters), WIC.Security.UserLocationRoleListItems)

            For Each oLocationRole As WIC.Security.UserLocationRoleListItem In oLocationRoles
                blnRoleExist = False

                ' A linear scan of the roles already added stops a role id that appears on more
                ' than one item from being listed twice.
                For Each oExistingRole As WIC.Security.Role In mRoles
                    If oExistingRole.RoleId = oLocationRole.RoleId Then
                        blnRoleExist = True
                        Exit For
                    End If
                Next

                If blnRoleExist = False Then
                    Dim oNewRole As New WIC.Security.Role
                    oNewRole.RoleId = oLocationRole.RoleId
                    oNewRole.Name = oLocationRole.RoleName
                    mRoles.Add(oNewRole)
                End If

            Next

            ' The same collection is unbound and then bound again so the grid shows its new,
            ' sorted contents.
            dgRoles.DataSource = Nothing
            dgRoles.BindingContext = New BindingContext
            mRoles.Sort("Name")
            dgRoles.DataSource = mRoles
            dgRoles.Refresh()

            If mRoles.Count > 0 Then
                dgRoles.Select(0)
                btnView.Enabled = True
                btnEdit.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
                btnDelete.Enabled = If(FormMode = WIC.Windows.Common.FormModeTypeEnum.View, False, True)
            Else
                btnView.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        Catch oExcept As Exception
            Throw oExcept
        Finally
            oLocationFilters = Nothing
        End Try

    End Sub
#End Region

End Class
