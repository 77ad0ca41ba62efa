' Shows a dialog for viewing, editing or adding a security role together with the access level it
' grants on each feature. The constructors store the role and the mode, then check the current
' staff member's permission for that mode. On load, the grid style is built for the mode, then
' FillGrid fetches the role profile (View, Edit) or the full feature list (Add), fills each row's
' feature group description from the dictionary, sorts the list and binds it. Reset sets the
' displayed levels back to None. OK validates the name and description, turns each row's access
' level text into permission items and saves the role through the security services agent, reading
' grid row i as item i of the bound collection.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Reporting
Imports WIC.Security
Imports Infragistics.Win

''' <summary>
''' Sets DialogResult to OK only after SaveRoleProfile returns without an exception, so a caller can
''' test it to learn whether a role was stored.
''' </summary>
Public Class frmRoleProfile

#Region "     Class Level Variables "
    ' Buffer used to hold class level variables. 
    Private mFormMode As FormModeTypeEnum
    Private mUserLocationRoleListItem As UserLocationRoleListItem
    ''' <summary>
    ''' Backing field for Role; FillGrid in View and Edit modes, and btnOK after a save, assign it
    ''' the profile returned by the security services agent.
    ''' </summary>
    Private mRole As Role
    Private mRoleId As Integer

    Private mUtil As WIC.Common.Utilities

    ''' <summary>
    ''' Row number of the grid's current cell, updated by dgPermissions_SelectionChanged.
    ''' </summary>
    Private RowIndex As Integer
    ''' <summary>
    ''' Rows shown in View and Edit modes, taken from the fetched role profile; btnOK pairs grid row
    ''' i with item i of this list.
    ''' </summary>
    Private mFeaturePermissionListItems As New FeaturePermissionListItems
    ''' <summary>
    ''' Every feature returned by the security services, shown in Add mode with an access level of
    ''' None.
    ''' </summary>
    Private mFeatures As New Features
    ''' <summary>
    ''' Rules broken by the last validation; Verify and the duplicate-name handling in btnOK clear
    ''' and refill it before throwing FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New Rules


#End Region


#Region "  Class Level Constants "

    Private Const WindowsTitle As String = "Role Profile"

    ''' <summary>
    ''' The DataGrid applies a table style only when its MappingName matches the bound list's type
    ''' name, so these names follow the collection type each mode binds.
    ''' </summary>
    Private Const AddTableMappingName As String = "Features"
    Private Const EditTableMappingName As String = "FeaturePermissionListItems"

    Private Const FeatureGroupMappingColumn As String = "FeatureGroupDescription"
    Private Const FeatureGroupHeaderText As String = "Feature Group"
    Private Const FeatureGroupColumnWidth As Integer = 150

    Private Const FeatureMappingColumn As String = "FeatureDescription"
    Private Const FeatureHeaderText As String = "Feature"
    Private Const FeatureColumnWidth As Integer = 125

    Private Const AccessLevelMappingColumn As String = "AccessLevel"
    Private Const AccessLevelHeaderText As String = "Access Level"
    Private Const AccessLevelColumnWidth As Integer = 125

    Private Const btnCancelCaption As String = "Close"

    ''' <summary>
    ''' Title in Add mode, and in View and Edit modes the template whose [New Role] is replaced by
    ''' the role name; a role named Auditor gives "Role Profile for Auditor".
    ''' </summary>
    Private Const RoleProfileAddMode As String = "Role Profile for [New Role]"

#End Region

#Region "   Properties   "

    ''' <summary>
    ''' Decides which data FillGrid loads, which table style is mapped and what OK saves; the
    ''' constructors set it before the permission check reads it.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property UserLocationRoleListItem() As UserLocationRoleListItem
        Get
            Return mUserLocationRoleListItem
        End Get
        Set(ByVal Value As UserLocationRoleListItem)
            mUserLocationRoleListItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes mRole, so once FillGrid has fetched the profile in View or Edit mode this
    ''' returns the fetched role, not the one passed in.
    ''' </summary>
    Public Property Role() As Role
        Get
            Return mRole
        End Get
        Set(ByVal Value As Role)
            mRole = Value
        End Set
    End Property

#End Region

#Region "  Constructors "

    ''' <summary>
    ''' Used by the other constructors; on its own it leaves Role and FormMode unset and runs no
    ''' permission check.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the role for editing; if the Edit permission check throws, the form falls back to View
    ''' and checks again, and an exception from that second check leaves the constructor.
    ''' </summary>
    Public Sub New(ByVal Role As Role)
        Me.New()
        Try
            Me.Role = Role
            FormMode = FormModeTypeEnum.Edit
            ' Let's check to see if the current user has the permission
            CheckPreConditionsOK()
        Catch ex As Exception
            FormMode = FormModeTypeEnum.View
            CheckPreConditionsOK()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the given mode with no fallback, so an exception from the check for that mode reaches
    ''' the caller.
    ''' </summary>
    Public Sub New(ByVal Role As Role, ByVal Mode As FormModeTypeEnum)
        Me.New()
        Me.Role = Role
        FormMode = Mode
        ' Let's check to see if the current user has the permission
        CheckPreConditionsOK()
    End Sub

#End Region

#Region "  Methods  "

    ''' <summary>
    ''' Checks the permission the mode needs on the Permissions feature: full access for Edit, add
    ''' access for Add, read access for View. A missing permission is passed to
    ''' RaiseBusinessException with a message from resource 5109 and the verb. The function returns
    ''' True on every path that completes, so only an exception can tell the constructors the check
    ''' failed.
    ''' </summary>
    Private Function CheckPreConditionsOK() As Boolean

        Dim ErrorMessage As String
        Dim ErrorMessage1 As String
        Dim ErrorMessage2 As String

        If FormMode = FormModeTypeEnum.Edit Then ' Update 
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullAccess, FeatureTypeEnum.Permissions) = False Then
                ' User doesn't have permission.
                ErrorMessage = ResourceManager.GetString(5109D, "edit", "Roles")
                RaiseBusinessException(Rule.LevelTypeEnum.Error, ErrorMessage, "", "")
            End If
        ElseIf FormMode = FormModeTypeEnum.Add Then  ' Add
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AddAccess, FeatureTypeEnum.Permissions) = False Then
                ErrorMessage1 = ResourceManager.GetString(5109D, "add", "Roles")
                RaiseBusinessException(Rule.LevelTypeEnum.Error, ErrorMessage1, "", "")
            End If
        ElseIf FormMode = FormModeTypeEnum.View Then
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadAccess, FeatureTypeEnum.Permissions) = False Then
                ErrorMessage2 = ResourceManager.GetString(5109D, "view", "Roles")
                RaiseBusinessException(Rule.LevelTypeEnum.Error, ErrorMessage2, "", "")
            End If

        End If
        Return True

    End Function

    ''' <summary>
    ''' Builds the grid's single table style: text columns for feature group and feature, and a
    ''' combo box column listing the access level descriptions. It runs before FillGrid binds data,
    ''' so the style exists when the grid first draws the list.
    ''' </summary>
    Private Sub AddColumnsToGrid()
        Dim _strXml As String
        Dim DataGridTable As DataGridTableStyle
        Dim AccessLevelsCol As AccessLevels
        Dim Translator As Translator

        DataGridTable = New DataGridTableStyle
        AccessLevelsCol = New AccessLevels
        Translator = New Translator

        ' Access levels arrive as XML and are translated into AccessLevelsCol, which supplies the
        ' combo box entries.
        _strXml = WIC.ServiceAgents.ServiceInstance.SecurityServices().GetAccessLevels()
        With Translator
            .fromXML(_strXml, CType(AccessLevelsCol, BusinessObjectCollection))
        End With
        With DataGridTable
            .RowHeadersVisible = False

            If FormMode = FormModeTypeEnum.Add Then
                .MappingName = AddTableMappingName
            ElseIf FormMode = FormModeTypeEnum.Edit Or FormMode = FormModeTypeEnum.View Then
                .MappingName = EditTableMappingName
            End If
            With .GridColumnStyles

                Dim ColumnStyle As DataGridTextColumn
                ColumnStyle = New DataGridTextColumn
                With ColumnStyle
                    .MappingName = FeatureGroupMappingColumn
                    .HeaderText = FeatureGroupHeaderText
                    ' Each of the three columns takes a third of the grid's width, rounded by
                    ' CInt; a 400-pixel grid gives 133 pixels per column.
                    .Width = CInt(Me.dgPermissions.Width / 3)
                End With
                .Add(ColumnStyle)

                ColumnStyle = New DataGridTextColumn
                With ColumnStyle
                    .MappingName = FeatureMappingColumn
                    .HeaderText = FeatureHeaderText
                    .Width = CInt(Me.dgPermissions.Width / 3)
                End With
                .Add(ColumnStyle)

                ' The combo box column's last argument is False only in View mode; Edit and Add
                ' pass True.
                If FormMode = FormModeTypeEnum.Edit Then
                    .Add(New DataGridComboBoxColumnStyle(CType(AccessLevelsCol, BusinessObjectCollection), "Description", "Description", True))
                ElseIf FormMode = FormModeTypeEnum.View Then
                    .Add(New DataGridComboBoxColumnStyle(CType(AccessLevelsCol, BusinessObjectCollection), "Description", "Description", False))
                Else
                    .Add(New DataGridComboBoxColumnStyle(CType(AccessLevelsCol, BusinessObjectCollection), "Description", "Description", True))
                End If

                ' The combo box column is bound to AccessLevelDescription, the text btnOK reads
                ' back from column 2 and converts with GetAccessLevel; a null value shows as a
                ' blank cell.
                With .Item(2)
                    .MappingName = "AccessLevelDescription"
                    .HeaderText = AccessLevelHeaderText
                    .Alignment = HorizontalAlignment.Left
                    .Width = CInt(Me.dgPermissions.Width / 3)
                    .NullText = String.Empty

                End With

            End With
        End With

        With Me.dgPermissions
            .TableStyles.Add(DataGridTable)
            .AllowNavigation = False
            .RowHeadersVisible = False
        End With

        Dim ctr As Integer
        Dim FeaturePermission As FeaturePermissionListItem
        If Me.FormMode = FormModeTypeEnum.Edit Then

            ctr = 0
            ' Prepopulate read-only columns.
            For Each FeaturePermission In Me.mFeaturePermissionListItems
                Me.dgPermissions(ctr, 2) = FeaturePermission.AccessLevelDescription

            Next

        End If

    End Sub

    ''' <summary>
    ''' Collects every blank-field error before throwing, so a form with both boxes empty or holding
    ''' only spaces reports two rules at once. Each rule carries the text box's Tag so the error is
    ''' tied to that field. ClearHalo is called before the new checks run.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()
        If Me.txtRoleName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, Me.lblRoleName.Text), "", CStr(Me.txtRoleName.Tag))
        End If
        If Me.txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, Me.lblDescription.Text), "", CStr(Me.txtDescription.Tag))
        End If
        If Me.mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(Me.mBrokenRules)
        End If
    End Sub

#End Region

#Region "   Event Handlers   "

    Private Sub frmRoleProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor

            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICMgmtConsole, HelpIntegration.MainExecutableModeEnum.ClosingWindow)
            Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.OrganizationLocationProfile, ResourceManager.IconDimension.Small)

            'Set Pattern for text fields
            txtDescription.Pattern = BusinessRules.GetAlphabetOnlyPattern()
            txtRoleName.Pattern = BusinessRules.GetAlphabetOnlyPattern()

            Me.Text = WindowsTitle

            ' The table style must be added before FillGrid binds data; any failure here,
            ' including a service error, goes to HandleException, and the cursor is restored in
            ' Finally.
            AddColumnsToGrid()
            FillGrid()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads the data for the current mode and binds it. Each branch turns a feature group code
    ''' into its description by scanning the FeatureGroupType dictionary for an entry whose
    ''' ExternalId equals the code; a code with no match keeps its current description. A list is
    ''' sorted and bound only when it is not empty.
    ''' </summary>
    Private Sub FillGrid()
        Dim t As New Translator
        Dim DictionaryListItemsCol As New DictionaryListItems
        Dim FeaturesXml As String


        If FormMode = FormModeTypeEnum.View Then
            ' Title, name and description here come from the Role passed to the constructor,
            ' because mRole is replaced by the fetched profile only afterwards.
            Me.Text = RoleProfileAddMode.Replace("[New Role]", Me.Role.Name)
            txtDescription.Text = mRole.Description
            txtDescription.Enabled = False
            txtRoleName.Enabled = False
            Me.btnReset.Enabled = False
            Me.btnOK.Visible = False

            ' Write name and description on screen, which will stay during a reset.
            Me.txtRoleName.Text = Me.Role.Name

            ' Set Cancel button caption.
            Me.btnCancel.Text = btnCancelCaption

            ' Get profile data for selected row ID and set record identifiers.
            mRole = WIC.ServiceAgents.Instance.SecurityServicesAgent().GetRoleProfile(Me.Role.RoleId)


            ' Get the FeaturePermissionsListItems collection contained within the Role object.
            Me.mFeaturePermissionListItems = Me.mRole.FeaturePermissionListItems

            ' Sort collection in the order of Feature Group Description followed by Description.
            If mFeaturePermissionListItems.Count > 0 Then
                Me.dgPermissions.Refresh()

                DictionaryListItemsCol = New DictionaryListItems
                DictionaryListItemsCol = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FeatureGroupType, False, False)

                Dim i As Integer
                Dim DictionaryListItem As DictionaryListItem
                For i = 0 To mFeaturePermissionListItems.Count - 1

                    For Each DictionaryListItem In DictionaryListItemsCol
                        If DictionaryListItem.ExternalId = mFeaturePermissionListItems(i).FeatureGroup Then
                            mFeaturePermissionListItems(i).FeatureGroupDescription = DictionaryListItem.Description

                        End If
                    Next

                Next

                mFeaturePermissionListItems = mFeaturePermissionListItems.SortByGroupAndName()

                ' A new BindingContext gives the grid fresh currency managers, so no row position
                ' from an earlier data source carries over to this list.
                Me.dgPermissions.BindingContext = New BindingContext
                Me.dgPermissions.DataSource = mFeaturePermissionListItems
                Me.dgPermissions.Refresh()

            End If

        ElseIf FormMode = FormModeTypeEnum.Edit Then
            ' Get profile data for selected row ID and set record identifiers.
            mRole = WIC.ServiceAgents.Instance.SecurityServicesAgent().GetRoleProfile(Me.Role.RoleId)

            ' Get the FeaturePermissionsListItems collection contained within the Role object.
            Me.mFeaturePermissionListItems = Me.mRole.FeaturePermissionListItems
            ' mRole has just been replaced, so Me.Role is the fetched profile and the boxes show
            ' the stored name and description.
            Me.txtRoleName.Text = Me.Role.Name
            Me.txtDescription.Text = Me.Role.Description

            DictionaryListItemsCol = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FeatureGroupType, False, False)
            Dim i As Integer
            Dim DictionaryListItem As DictionaryListItem
            For i = 0 To mFeaturePermissionListItems.Count - 1

                For Each DictionaryListItem In DictionaryListItemsCol
                    If DictionaryListItem.ExternalId = mFeaturePermissionListItems(i).FeatureGroup Then
                        mFeaturePermissionListItems(i).FeatureGroupDescription = DictionaryListItem.Description

                    End If
                Next

            Next

            Me.Text = RoleProfileAddMode.Replace("[New Role]", Me.Role.Name)
            If mFeaturePermissionListItems.Count > 0 Then
                mFeaturePermissionListItems = mFeaturePermissionListItems.SortByGroupAndName()
                ' The grid is unbound first so it drops its previous binding before the sorted
                ' list is attached.
                Me.dgPermissions.DataSource = Nothing
                Me.dgPermissions.Refresh()

                Me.dgPermissions.BindingContext = New BindingContext
                Me.dgPermissions.DataSource = mFeaturePermissionListItems
                Me.dgPermissions.Refresh()
            End If

        ElseIf FormMode = FormModeTypeEnum.Add Then
            ' Fill the Feature collection from the service call.
            FeaturesXml = WIC.ServiceAgents.ServiceInstance.SecurityServices().GetFeatures()
            With t    ' Translator
                ' The feature XML is translated into mFeatures, which then holds every feature the
                ' new role can be given.
                .fromXML(FeaturesXml, CType(Me.mFeatures, BusinessObjectCollection))
            End With

            Me.Text = RoleProfileAddMode

            DictionaryListItemsCol = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FeatureGroupType, False, False)
            Dim i As Integer
            Dim DictionaryListItem As DictionaryListItem
            For i = 0 To mFeatures.Count - 1

                For Each DictionaryListItem In DictionaryListItemsCol
                    If DictionaryListItem.ExternalId = mFeatures(i).FeatureGroup Then
                        mFeatures(i).FeatureGroupDescription = DictionaryListItem.Description
                        ' A new role starts with each matched feature at None; a feature whose
                        ' group code has no dictionary entry keeps the level text it arrived with.
                        mFeatures(i).AccessLevelDescription = "None"

                    End If
                Next

            Next

            If mFeatures.Count > 0 Then
                mFeatures = mFeatures.SortByGroupAndName()
                Me.dgPermissions.Refresh()
                Me.dgPermissions.BindingContext = New BindingContext
                Me.dgPermissions.DataSource = mFeatures
                Me.dgPermissions.Refresh()
            End If

        End If

        ' Selects the first row only when at least one row is visible, so an empty list leaves
        ' nothing selected.
        If Me.dgPermissions.VisibleRowCount > 0 Then
            Me.dgPermissions.Select(0)
        End If


    End Sub

    ''' <summary>
    ''' Resets the grid without calling the service. In Edit and Add modes, each item whose group is
    ''' found in the dictionary has its level text set back to None, then the list is sorted and
    ''' rebound. In View mode only the data source is cleared, and FillGrid disables the button in
    ''' that mode.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Cursor = Cursors.WaitCursor
        Dim t As New Translator
        Dim DictionaryListItemsCol As New DictionaryListItems
        Try


            Me.dgPermissions.DataSource = Nothing
            If FormMode = FormModeTypeEnum.Edit Then
                DictionaryListItemsCol = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FeatureGroupType, False, False)
                Dim i As Integer
                Dim DictionaryListItem As DictionaryListItem
                For i = 0 To mFeaturePermissionListItems.Count - 1

                    For Each DictionaryListItem In DictionaryListItemsCol
                        If DictionaryListItem.ExternalId = mFeaturePermissionListItems(i).FeatureGroup Then
                            mFeaturePermissionListItems(i).FeatureGroupDescription = DictionaryListItem.Description
                            ' Only the displayed level text changes; AccessLevel and PermissionId
                            ' keep their stored values, so OK then sends each row whose stored
                            ' level is not NoAccess.
                            mFeaturePermissionListItems(i).AccessLevelDescription = "None"

                        End If
                    Next

                Next

                If mFeaturePermissionListItems.Count > 0 Then
                    ' Sort data in the order of Feature Group Description followed by Description.
                    mFeaturePermissionListItems = mFeaturePermissionListItems.SortByGroupAndName()
                    Me.dgPermissions.DataSource = Nothing
                    Me.dgPermissions.Refresh()
                    Me.dgPermissions.BindingContext = New BindingContext
                    Me.dgPermissions.DataSource = mFeaturePermissionListItems
                    Me.dgPermissions.Refresh()

                End If

            ElseIf FormMode = FormModeTypeEnum.Add Then
                DictionaryListItemsCol = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FeatureGroupType, False, False)
                Dim i As Integer
                Dim DictionaryListItem As DictionaryListItem
                For i = 0 To mFeatures.Count - 1

                    For Each DictionaryListItem In DictionaryListItemsCol
                        If DictionaryListItem.ExternalId = mFeatures(i).FeatureGroup Then
                            mFeatures(i).FeatureGroupDescription = DictionaryListItem.Description
                            mFeatures(i).AccessLevelDescription = "None"

                        End If
                    Next

                Next
                If mFeatures.Count > 0 Then
                    ' Sort data in the order of Feature Group Description followed by Description.
                    mFeatures = mFeatures.SortByGroupAndName()
                    Me.dgPermissions.Refresh()
                    Me.dgPermissions.BindingContext = New BindingContext
                    Me.dgPermissions.DataSource = mFeatures
                    Me.dgPermissions.Refresh()
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Validates, builds permission items from the grid and saves. Any exception, including
    ''' FormVerificationException from Verify or from a duplicate name, ends in HandleException with
    ''' DialogResult not set to OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim FeaturePermission As FeaturePermissionListItem = Nothing
        Dim iCtr As Integer
        Dim FeaturePermissions As FeaturePermissionListItems = Nothing
        Dim t As Translator = New Translator
        Dim ErrorMessage As String = ""
        Dim newRole As Role = New Role
        Cursor = Cursors.WaitCursor
        Try
            Verify()

            If FormMode = FormModeTypeEnum.Add Then

                FeaturePermissions = New FeaturePermissionListItems
                ' Grid row iCtr is read as feature iCtr, which holds because mFeatures is the
                ' sorted list bound to the grid; every feature is sent, including those left at
                ' None.
                For iCtr = 0 To mFeatures.Count - 1
                    If FeaturePermissions Is Nothing Then
                        FeaturePermissions = New FeaturePermissionListItems
                    End If
                    FeaturePermission = New FeaturePermissionListItem
                    With FeaturePermission
                        ' Convert.ToString turns a null cell into an empty string, which
                        ' GetAccessLevel maps to NoAccess.
                        .AccessLevel = CInt(GetAccessLevel(Convert.ToString(Me.dgPermissions(iCtr, 2))))
                        .Feature = mFeatures(iCtr).FeatureId
                    End With
                    FeaturePermissions.Add(FeaturePermission)

                Next

                newRole.FeaturePermissionListItems = FeaturePermissions
                newRole.Name = Me.txtRoleName.Text
                newRole.Description = Me.txtDescription.Text
                Try
                    ' DialogResult is set only after the save returns, so a failed save leaves it
                    ' unchanged.
                    mRole = WIC.ServiceAgents.Instance.SecurityServicesAgent().SaveRoleProfile(newRole, ApplicationManager.CurrentStaffMember.Identity.Name)
                    Me.DialogResult = DialogResult.OK
                Catch ex As Exception
                    ' A server error whose text contains "Role already exists." becomes a broken
                    ' rule on the name field; any other error is handed to Rethrow.
                    If ex.ToString.IndexOf("Role already exists.") >= 0 Then
                        mBrokenRules.Clear()
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The Role Name already exists.", "", CStr(Me.txtRoleName.Tag))
                        Throw New FormVerificationException(mBrokenRules)
                    End If
                    Rethrow(ex)
                End Try

                Cursor = Cursors.Default
                ' Return skips the Edit branch; the Finally block still runs and restores the
                ' cursor.
                Return

            ElseIf FormMode = FormModeTypeEnum.Edit Then

                FeaturePermissions = New FeaturePermissionListItems
                For iCtr = 0 To mFeaturePermissionListItems.Count - 1
                    ' Only new or changed permissions are sent: an item with PermissionId 0 is
                    ' always included, and any other item only when the grid level differs from
                    ' the stored one. For example, a stored ReadAccess with Full in the grid sends
                    ' a FullAccess item, while a row still showing View is skipped.
                    If mFeaturePermissionListItems(iCtr).PermissionId = 0 OrElse CInt(GetAccessLevel(Convert.ToString(Me.dgPermissions(iCtr, 2)))) <> mFeaturePermissionListItems(iCtr).AccessLevel Then
                        If FeaturePermissions Is Nothing Then
                            FeaturePermissions = New FeaturePermissionListItems
                        End If
                        FeaturePermission = New FeaturePermissionListItem
                        With FeaturePermission
                            .AccessLevel = CInt(GetAccessLevel(Convert.ToString(Me.dgPermissions(iCtr, 2))))
                            .Feature = mFeaturePermissionListItems(iCtr).Feature
                        End With
                        FeaturePermissions.Add(FeaturePermission)
                    End If

                Next

                ' The role's permission list is replaced by this set of changes, so the save
                ' receives only these items.
                mRole.FeaturePermissionListItems = FeaturePermissions
                mRole.Name = Me.txtRoleName.Text
                mRole.Description = Me.txtDescription.Text

                Try
                    mRole = WIC.ServiceAgents.Instance.SecurityServicesAgent().SaveRoleProfile(mRole, ApplicationManager.CurrentStaffMember.Identity.Name)

                Catch ex As Exception
                    If ex.ToString.IndexOf("Role already exists.") >= 0 Then
                        mBrokenRules.Clear()
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The Role Name already exists.", "", CStr(Me.txtRoleName.Tag))
                        Throw New FormVerificationException(mBrokenRules)
                    End If
                    Rethrow(ex)
                End Try

                Cursor = Cursors.Default
                ' Reached only when SaveRoleProfile did not throw.
                Me.DialogResult = DialogResult.OK

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            t = Nothing

            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Maps the level text shown in the grid to the enum regardless of case: "full" gives
    ''' FullAccess, "view" gives ReadAccess, and unknown or empty text gives NoAccess.
    ''' </summary>
    Private Function GetAccessLevel(ByVal level As String) As AccessLevelTypeEnum

        Select Case level.ToUpper
            Case "None".ToUpper()
                Return AccessLevelTypeEnum.NoAccess
            Case "View".ToUpper()
                Return AccessLevelTypeEnum.ReadAccess
            Case "Full".ToUpper()
                Return AccessLevelTypeEnum.FullAccess
            Case "Add".ToUpper()
                Return AccessLevelTypeEnum.AddAccess
            Case Else
                Return AccessLevelTypeEnum.NoAccess
        End Select

    End Function
    ''' <summary>
    ''' Stores the current cell's row each time the selection changes, so RowIndex follows the
    ''' latest selected row.
    ''' </summary>
    Private Sub dgPermissions_SelectionChanged() Handles dgPermissions.SelectionChanged
        RowIndex = Me.dgPermissions.CurrentCell.RowNumber
    End Sub
    ''' <summary>
    ''' Disposes the form at once without saving or setting DialogResult to OK, so edits in the grid
    ''' and text boxes are not stored.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

#End Region

End Class
