' Shows the roles not yet assigned, with the clinic name in the title, and lets the user pick one
' or more to append to the caller's Roles collection. It can also add, edit or view a role through
' frmRoleProfile. On load, OnSetControlValues fetches every role from the security service, drops
' those already in mRolesAssigned, sorts the rest by Name and binds them to lstRoles. The caller
' must set Roles before the form loads, because both the filtering and btnOK_Click use that
' collection. On OK, Verify runs first; only if it passes are the selected roles appended and
' DialogResult set.
Option Strict Off
Option Explicit On 

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Windows.Common
Imports Wic.Windows.Reporting
Imports Wic.Common
Imports Wic.Security
Imports Wic.ServiceAgents
Imports System.Text
Imports System.Windows.Forms

Public Class frmRoles
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Only Display matters here: in that mode lstRoles_Click keeps Edit disabled.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    Private mLocationId As Integer
    Private mClinicName As String
    ''' <summary>
    ''' This is the caller's own collection, not a copy. It is both the exclusion list for loading
    ''' and the target that btnOK_Click appends to, so the caller sees the picks through the same
    ''' object.
    ''' </summary>
    Private mRolesAssigned As Roles
    ''' <summary>
    ''' This is the filtered, sorted list bound to lstRoles, so list positions equal indices into
    ''' it. btnOK, btnEdit and btnView all rely on that when they index mRoles by SelectedIndex or
    ''' SelectedIndices.
    ''' </summary>
    Private mRoles As New Roles
    ''' <summary>
    ''' The same Rules instance is reused; Verify clears it on each call.
    ''' </summary>
    Private mBrokenRules As New Rules

    Private Const WindowsTitle As String = "Available Roles for"
    Private Const TableMappingName = "Roles"
    Private Const RoleNameMappingColumn As String = "Name"
    Private Const RoleNameHeaderText As String = "Name"
    Private Const RoleNameColumnWidth As Integer = 125

#Region "Helper Functions"

    Public Property Roles() As Roles
        Get
            Return mRolesAssigned
        End Get
        Set(ByVal Value As Roles)
            mRolesAssigned = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Public Property LocationId() As Integer
        Get
            Return mLocationId
        End Get
        Set(ByVal Value As Integer)
            mLocationId = Value
        End Set
    End Property
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the title as "Available Roles for &lt;clinic&gt;", then loads the roles. GetRoles("",
    ''' 0) returns XML, which the Translator fills into allRoles. Example: if roles 3 and 7 are
    ''' assigned, the filters are RoleId&lt;&gt;3 AND RoleId&lt;&gt;7, and Search returns every
    ''' other role.
    ''' </summary>
    Private Sub OnSetControlValues()
        Dim xmlResults As String
        Dim sb As New Text.StringBuilder
        Dim allRoles As New Roles
        Dim roleTranslator As New Translator
        Dim listItem As New UserLocationRoleListItem
        Dim roleFilters As Filters
        Dim assignedRole As Role
        Dim s As Text.StringBuilder


        Try

            s = sb.Append(WindowsTitle)
            s = sb.Append(" ")
            s = sb.Append(mClinicName)
            s = Nothing

            Me.Text = sb.ToString

            Me.lstRoles.Items.Clear()

            xmlResults = ServiceInstance.SecurityServices.GetRoles("", 0)
            roleTranslator.fromXML(xmlResults, allRoles)
            roleFilters = New Filters
            ' With no roles returned, no filters are built and mRoles becomes the empty list, so
            ' nothing is bound.
            If allRoles.Count > 0 Then
                ' Build some filters on the assigned roles for the search.
                For Each assignedRole In mRolesAssigned
                    roleFilters.Add(New Filter("RoleId", OperatorType.NotEqual, assignedRole.RoleId), ComparerType.AndClause)
                Next
            End If

            ' With no assigned roles the filter set is empty, so the full list is used unfiltered.
            If roleFilters.Count > 0 Then
                mRoles = allRoles.Search(roleFilters)
            Else
                mRoles = allRoles
            End If

            If mRoles.Count > 0 Then

                mRoles.Sort(RoleNameMappingColumn, SortDirection.Ascending)

                With lstRoles
                    ' A fresh BindingContext gives the list its own currency manager for mRoles.
                    .BindingContext = New BindingContext
                    .DataSource = mRoles
                    .DisplayMember = RoleNameMappingColumn
                    .ValueMember = "RoleId"
                    ' Clears the first-item selection that binding makes, so the user must choose
                    ' explicitly and Verify can detect no choice.
                    .SelectedIndex = -1
                End With
            End If

            ' Edit and View stay disabled until lstRoles_Click sees exactly one selection.
            If lstRoles.SelectedIndex = -1 Then
                btnEdit.Enabled = False
                btnView.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            listItem = Nothing
            roleTranslator = Nothing
        End Try
    End Sub

    ' purpose: filling error provider with messages appropriate check results
    Private Sub Verify()

        ClearHalo()

        ' Clear all broken rules before trying again.
        mBrokenRules.Clear()

        If lstRoles.SelectedIndex = -1 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Break, _
                  ResourceManager.GetString(10603D, New String() {lstRoles.Tag}), "", lstRoles.Tag)
        End If


        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

#Region " Form Events "


    Private Sub frmRolesAssigned_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'set cursor wait
            Cursor = Cursors.WaitCursor

            ' Set the NameSpace to the Help Path
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Normal)

            ' Assign Icon
            Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.AddRemoveRole, ResourceManager.IconDimension.Form)

            OnSetControlValues()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            'set cursor default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' SelectedIndices are positions in the sorted mRoles. For example, selecting rows 0 and 2
    ''' appends mRoles(0) and mRoles(2) to the caller's collection.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim selectedItem As Integer
        Dim selectedRoles As New Roles

        Cursor = Cursors.WaitCursor

        Try

            Verify()

            For Each selectedItem In Me.lstRoles.SelectedIndices
                mRolesAssigned.Add(mRoles(selectedItem))
            Next

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Has no Catch, so profile errors reach the calling button handler's HandleException; Finally
    ''' still restores the cursor. Only an OK result changes the list, and Display mode has no Case,
    ''' so viewing never alters mRoles.
    ''' </summary>
    Private Sub OpenRoleProfile(ByVal Mode As FormModeTypeEnum, Optional ByVal Role As Role = Nothing)
        Dim frmProfile As frmRoleProfile

        Try
            Cursor = Cursors.WaitCursor

            'display locations
            frmProfile = New frmRoleProfile(Role, Mode)

            Using (frmProfile)

                'show modal screen and wait for response
                If frmProfile.ShowDialog() = DialogResult.OK Then

                    Select Case Mode
                        Case FormModeTypeEnum.Add
                            mRoles.Add(frmProfile.Role)
                            mRoles.Sort(RoleNameMappingColumn, SortDirection.Ascending)

                            With lstRoles
                                .BeginUpdate()
                                .BindingContext = New BindingContext
                                ' Binding an empty Roles first makes the list rebind, even though
                                ' mRoles is the same object it already held, so the added or
                                ' replaced role appears.
                                .DataSource = New Roles
                                .DataSource = mRoles
                                .SelectedItems.Clear()
                                ' Selects the role just returned so the user sees it in the
                                ' re-sorted list.
                                .SelectedItem = frmProfile.Role
                                .EndUpdate()
                            End With

                        Case FormModeTypeEnum.Edit

                            ' The old entry is replaced by the object the profile dialog returns;
                            ' removal relies on Roles.Remove matching the instance passed in from
                            ' btnEdit_Click.
                            mRoles.Remove(Role)  'remove old one
                            mRoles.Add(frmProfile.Role) 'add new version

                            If mRoles.Count > 0 Then

                                mRoles.Sort(RoleNameMappingColumn, SortDirection.Ascending)

                                With lstRoles
                                    .BeginUpdate()
                                    .BindingContext = New BindingContext
                                    .DataSource = New Roles
                                    .DataSource = mRoles
                                    .DisplayMember = "Name"
                                    .ValueMember = "RoleId"
                                    .SelectedItems.Clear()
                                    .SelectedItem = frmProfile.Role
                                    .EndUpdate()
                                End With
                            End If
                    End Select

                End If
            End Using

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try

            OpenRoleProfile(FormModeTypeEnum.Add)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Edit is enabled only with exactly one selection, so SelectedIndex names that single
            ' role in mRoles.
            OpenRoleProfile(FormModeTypeEnum.Edit, mRoles(lstRoles.SelectedIndex))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Edit and View each act on one role, so any selection count other than one disables both.
    ''' </summary>
    Private Sub lstRoles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRoles.Click
        If lstRoles.SelectedIndices.Count = 1 Then
            Me.btnEdit.Enabled = Not Me.FormMode = FormModeTypeEnum.Display
            Me.btnView.Enabled = True
        Else
            Me.btnEdit.Enabled = False
            Me.btnView.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected role in Display mode; OpenRoleProfile ignores that dialog's result.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            OpenRoleProfile(FormModeTypeEnum.Display, mRoles(lstRoles.SelectedIndex))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
