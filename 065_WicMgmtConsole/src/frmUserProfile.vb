' Runs a modal dialog that views, adds or edits one user's profile and that user's location and
' role staffing assignments, and saves it through the security service. The constructors set the
' user ID and mode and check permissions. Load then fetches the profile XML, fills the controls,
' runs EnableDisableControls (which in edit mode also decrypts the stored password into
' mUnencryptedPassword) and runs PopulateDataGrid, which folds the profile's location-role items
' into one grid row per location. The grid's sorted view is the working copy of the assignments:
' add, edit and delete change it, and OK rebuilds the profile's item list from it before
' SaveUserProfile encrypts mUnencryptedPassword and sends the XML. Reset password builds a default
' password and saves at once, without going through OK.
#Region "Imports directives"

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.Windows.Common

#End Region

''' <summary>
''' The profile object, the assignment table with its sorted view, and the plain-text password are
''' shared by the load, edit, save and reset paths, so every path that changes one must keep the
''' others in step.
''' </summary>
Public Class frmUserProfile

#Region " ================================== Prepare Form ================================== "
    Private mUserId As String
    Private mMode As FormModeTypeEnum
    ''' <summary>
    ''' The profile being shown or edited. Load fills it from service XML in view and edit mode, add
    ''' mode starts from this fresh instance, and the OK handler copies the control values back into
    ''' it before saving.
    ''' </summary>
    Private mUserProfile As New WIC.Security.UserProfile
    ''' <summary>
    ''' Carries profile XML in both directions: Load reads the service reply into it, and
    ''' SaveUserProfile overwrites it with the serialized profile before sending.
    ''' </summary>
    Private UserProfileInformation As String
    ''' <summary>
    ''' Plain text that SaveUserProfile encrypts on every save. In edit mode
    ''' isPasswordDifferentThanDefault fills it with the decrypted stored password, so an ordinary
    ''' save writes the same password back. Add mode and reset replace it with
    ''' CreateDefaultPassword.
    ''' </summary>
    Private mUnencryptedPassword As String = String.Empty
    ''' <summary>
    ''' Index into mSortedDataview of the grid's current row. It starts at 0 and is updated on
    ''' selection change, and View, Edit and Delete all act on the row it points to.
    ''' </summary>
    Private mRowIndex As Integer
    Private mBrokenRules As New Rules
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Working table of staffing assignments, one row per location. Its name matches the table
    ''' style MappingName set in Load, and Load creates its four columns in the order the COL_
    ''' constants index.
    ''' </summary>
    Private mStaffingAssignments As New DataTable("Locations")
    ''' <summary>
    ''' Sorted view over mStaffingAssignments that the grid is bound to, so grid row numbers are
    ''' indexes into this view. OpenUserRoleLocation and the OK handler rebuild the profile's
    ''' location-role items from it.
    ''' </summary>
    Private mSortedDataview As New Data.DataView
    Private mSecuritySettings As New WIC.Common.SecuritySettings
    ''' <summary>
    ''' First entry of the settings loaded in Load, or Nothing when the service returns none. Its
    ''' PwdDefaultType decides how the default password is built and whether the password variable
    ''' field can be edited.
    ''' </summary>
    Private mSecuritySetting As New WIC.Common.SecuritySetting
    ''' <summary>
    ''' Set to True by SaveUserProfile when the service replies with an error. OK and reset read it
    ''' to keep the dialog open and to skip the password message.
    ''' </summary>
    Private mUserExist As Boolean = False

    Private Const WindowTitleView As String = "User Profile for "
    Private Const WindowTitleAdd As String = "User Profile for [New User]"
    Private Const WindowTitleEdit As String = "User Profile for "
    Private Const TableMappingName As String = "UserLocationRoleListItems"
    Private Const LocationNameMappingColumn As String = "ClinicName"
    Private Const LocationNameHeaderText As String = "Location"
    Private Const LocationNameColumnWidth As Integer = 200
    Private Const RoleNameMappingColumn As String = "RoleName"
    Private Const RoleNameHeaderText As String = "Role(s)"
    Private Const RoleNameColumnWidth As Integer = 125

    Private Const btnCancelCaption As String = "Close"
    Private Const SysAdminInvocation As String = "System Admin"

    ''' <summary>
    ''' Codes stored in the profile's DefaultView. OnSetControlValues maps each code to a radio
    ''' button, and the OK handler maps the checked button back to its code.
    ''' </summary>
    Private Const OnsiteViewCode As String = "0"
    Private Const LocalViewCode As String = "1"
    Private Const StatewideViewCode As String = "2"
    Private Const AppointmentsViewCode As String = "3"
    Private Const AgencyViewCode As String = "5"

    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Column positions in mStaffingAssignments, matching the order Load adds them: location ID,
    ''' location name, joined role names, comma-joined role IDs.
    ''' </summary>
    Private Const COL_LOCATIONID As Integer = 0
    Private Const COL_CLINICNAME As Integer = 1
    Private Const COL_ROLENAME As Integer = 2
    Private Const COL_ROLEID As Integer = 3

    ''' <summary>
    ''' Values of PwdDefaultType. The user-specific type builds the default from the user's initials
    ''' and the variable field; the global type uses the configured reset value.
    ''' </summary>
    Private Const PwdUserSpecific As String = "U"
    Private Const PwdGlobal As String = "G"

#End Region

#Region " Constructors "
    ' -----------------------------------------------------------------------------------------
    ' Name			: Initialize
    ' Description   : Instantiates a default User Profile
    ' -----------------------------------------------------------------------------------------
    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Name			: Initialize
    ' Description   : Instantiates a SystemAdmin Profile
    ' -----------------------------------------------------------------------------------------
    Sub New(ByVal UserId As String)
        Me.New()
        ' If anything in this block throws, including a refused edit-permission check, the catch
        ' drops the form to view mode and checks view permission instead. A refusal there leaves
        ' the constructor with an exception.
        Try
            Me.UserId = UserId
            Mode = FormModeTypeEnum.EditMode
            CheckPreConditionsOK()
        Catch ex As Exception
            Mode = FormModeTypeEnum.ViewMode
            CheckPreConditionsOK()
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Name			: Initialize
    ' Description   : Instantiates a SystemAdmin Profile
    ' -----------------------------------------------------------------------------------------

    Sub New(ByVal UserId As String, ByVal Mode As FormModeTypeEnum)
        Me.New()
        Me.UserId = UserId
        Me.Mode = Mode
        ' Unlike the single-argument constructor, this one does not catch a refused permission
        ' check, so the exception reaches the caller.
        CheckPreConditionsOK()
    End Sub
#End Region

#Region " Public Properties "

    ' -----------------------------------------------------------------------------------------
    ' Name          : UserId
    ' Description   : Read/Write - Gets/Sets the UserID 
    ' -----------------------------------------------------------------------------------------
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    ' -----------------------------------------------------------------------------------------
    ' Name          : Mode 
    ' Description   : Read/Write - Gets/Sets Mode
    ' -----------------------------------------------------------------------------------------
    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
        End Set
    End Property

    ' -----------------------------------------------------------------------------------------
    ' Name          : Userprofile
    ' Description   : Read - Gets the UserProfile
    ' -----------------------------------------------------------------------------------------
    Public ReadOnly Property UserProfile() As WIC.Security.UserProfile
        Get
            Return mUserProfile
        End Get
    End Property

#End Region

#Region " CheckPreconditions "

    ''' <summary>
    ''' Checks the current staff member's permission on Users at the level that matches Mode (edit,
    ''' add or view) and reports a refusal through RaiseBusinessException with a Major rule. A Mode
    ''' outside these three passes without a check, and the function returns True whenever it
    ''' finishes.
    ''' </summary>
    Private Function CheckPreConditionsOK() As Boolean

        If Mode = FormModeTypeEnum.EditMode Then
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanEdit, _
                                                WIC.Security.FeatureTypeEnum.Users) = False Then
                Dim errorMessage As String = WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.CurrentUserNotAuthorized, _
                                                New String() {"edit", "Users"})
                RaiseBusinessException(Rule.LevelTypeEnum.Major, errorMessage)
            End If
        ElseIf Mode = FormModeTypeEnum.AddMode Then
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanAdd, _
                                                WIC.Security.FeatureTypeEnum.Users) = False Then
                Dim errorMessage As String = WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.CurrentUserNotAuthorized, _
                                                New String() {"add", "Users"})
                RaiseBusinessException(Rule.LevelTypeEnum.Major, errorMessage)
            End If
        ElseIf Mode = FormModeTypeEnum.ViewMode Then
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanView, _
                                                WIC.Security.FeatureTypeEnum.Users) = False Then
                Dim errorMessage As String = WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.CurrentUserNotAuthorized, _
                                                New String() {"view", "Users"})
                RaiseBusinessException(Rule.LevelTypeEnum.Major, errorMessage)
            End If
        End If

        Return True

    End Function

#End Region

#Region " Private Methods "
    Private Sub EnableDisableControls()

        ' View mode disables every editing control, hides OK and relabels Cancel as Close.
        If Mode = FormModeTypeEnum.ViewMode Then
            Me.Text = WindowTitleView + " " + Me.mUserProfile.FirstName + " " + Me.mUserProfile.LastName

            Me.txtFirstName.Enabled = False
            Me.txtLastName.Enabled = False
            Me.txtMiddleInitial.Enabled = False
            Me.txtUserId.Enabled = False
            Me.radAppointments.Enabled = False
            Me.radOnsite.Enabled = False
            Me.radStatewide.Enabled = False
            Me.radLocal.Enabled = False
            Me.radAgency.Enabled = False
            Me.chkActive.Enabled = False
            Me.uccInactiveDate.Enabled = False
            Me.umePwdDefaultVariable.Enabled = False
            Me.chkPwdChangeNextLogin.Enabled = False

            ' The grid stays enabled in view mode so a row can still be selected for the View
            ' button.
            Me.dgStaffingAssignments.Enabled = True
            Me.btnAdd.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False

            Me.btnOK.Visible = False
            Me.btnCancel.Text = btnCancelCaption

        ElseIf Mode = FormModeTypeEnum.AddMode Then
            Me.Text = WindowTitleAdd + " " + Me.mUserProfile.FirstName + " " + Me.mUserProfile.LastName

            ' Each radio button is checked in turn. If the five share one container, only the last
            ' one set, radOnsite, stays checked, and that is also the first one the OK handler
            ' tests.
            Me.radLocal.Checked = True
            Me.radStatewide.Checked = True
            Me.radAppointments.Checked = True
            Me.radOnsite.Checked = True
            Me.chkActive.Checked = True
            Me.uccInactiveDate.Enabled = True

            ' The password variable field can be edited only when the default type is
            ' user-specific, because only that type builds the default from it. With no security
            ' setting the field stays disabled.
            If Not mSecuritySetting Is Nothing AndAlso mSecuritySetting.PwdDefaultType = PwdUserSpecific Then
                Me.umePwdDefaultVariable.Enabled = True
            Else
                Me.umePwdDefaultVariable.Enabled = False
            End If
            ' The change-at-next-login checkbox is locked while adding, but the OK handler still
            ' reads its state.
            Me.chkPwdChangeNextLogin.Enabled = False

        ElseIf Mode = FormModeTypeEnum.EditMode Then
            Me.Text = WindowTitleEdit + " " + Me.mUserProfile.FirstName + " " + Me.mUserProfile.LastName
            Me.txtUserId.Enabled = False
            If Not mSecuritySetting Is Nothing AndAlso mSecuritySetting.PwdDefaultType = PwdUserSpecific Then
                Me.umePwdDefaultVariable.Enabled = True
            Else
                Me.umePwdDefaultVariable.Enabled = False
            End If
            ' Besides returning a result, this call decrypts the stored password into
            ' mUnencryptedPassword for SaveUserProfile. The checkbox can be edited only when the
            ' stored password differs from the computed default.
            Me.chkPwdChangeNextLogin.Enabled = isPasswordDifferentThanDefault()
        End If


    End Sub

    Private Function isPasswordDifferentThanDefault() As Boolean
        ' Decrypts the profile's stored password, keeps the plain text in mUnencryptedPassword,
        ' and compares it with CreateDefaultPassword. That comparison builds the default from the
        ' current text boxes, so it must run after OnSetControlValues has filled them. For
        ' example, a stored "AL42##" with Ann, Lee and variable 42 on screen gives False.
        Dim CryptographicProvider As DRALENIA.BPDS.Security.CryptographicProvider
        Dim crptographicProviderKey As String = String.Empty
        Dim crptographicProviderSaltValue As String = String.Empty

        CryptographicProvider = New DRALENIA.BPDS.Security.CryptographicProvider
        ' SaveUserProfile gets the key and salt the same way, so decryption here and encryption
        ' there use the same pair.
        WIC.Common.Utilities.GetParts(crptographicProviderKey, crptographicProviderSaltValue)
        Me.mUnencryptedPassword = CryptographicProvider.Decrypt(Me.mUserProfile.Password, crptographicProviderKey, crptographicProviderSaltValue)

        If Me.mUnencryptedPassword = Me.CreateDefaultPassword Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Copies the loaded profile into the controls and puts the formatted full name in the title.
    ''' Load calls it only in view and edit mode, and before EnableDisableControls, so the password
    ''' comparison there sees the loaded names.
    ''' </summary>
    Private Sub OnSetControlValues()

        Dim DefaultView As String

        Me.Text = WindowTitleEdit + " " + WIC.Common.Utilities.FormatPersonName(Me.mUserProfile.FirstName, Me.mUserProfile.MiddleInitial, Me.mUserProfile.LastName)

        Me.txtUserId.Text = Me.mUserProfile.UserId
        Me.txtFirstName.Text = Me.mUserProfile.FirstName
        Me.txtMiddleInitial.Text = Me.mUserProfile.MiddleInitial
        Me.txtLastName.Text = Me.mUserProfile.LastName

        Me.uccInactiveDate.Value = Me.mUserProfile.InactiveDate

        DefaultView = Me.mUserProfile.DefaultView

        ' A code that matches none of the five constants leaves the radio buttons as they were.
        Select Case DefaultView

            Case OnsiteViewCode
                Me.radOnsite.Checked = True

            Case LocalViewCode
                Me.radLocal.Checked = True

            Case StatewideViewCode
                Me.radStatewide.Checked = True

            Case AppointmentsViewCode
                Me.radAppointments.Checked = True

            Case AgencyViewCode
                Me.radAgency.Checked = True

        End Select

        'checks if inactive date is mindate then it is active user and active user should not have an inactive date
        If Me.mUserProfile.InactiveDate = Date.MinValue Then
            Me.chkActive.Checked = True
            Me.uccInactiveDate.Enabled = False
        Else
            Me.chkActive.Checked = False
            Me.uccInactiveDate.Enabled = Me.Mode <> FormModeTypeEnum.ViewMode
        End If

        ' IsActive decides the checkbox even when it disagrees with the inactive date. Setting
        ' Checked raises CheckStateChanged when the state changes, and that handler clears and
        ' disables the date whenever the box becomes checked.
        If Me.mUserProfile.IsActive Then
            Me.chkActive.Checked = True
        Else
            Me.chkActive.Checked = False
        End If

        Me.umePwdDefaultVariable.Text = Me.mUserProfile.PwdDefaultVariable
        Me.chkPwdChangeNextLogin.Checked = Me.mUserProfile.PwdChangeNextLogin
        ' With assignments present the grid is filled and View is enabled, while Edit and Delete
        ' stay off in view mode.
        If Me.mUserProfile.UserLocationRoleListItems.Count > 0 Then
            PopulateDataGrid()
            btnView.Enabled = True
            Me.btnEdit.Enabled = (Me.Mode <> FormModeTypeEnum.ViewMode)
            Me.btnDelete.Enabled = (Me.Mode <> FormModeTypeEnum.ViewMode)
        Else
            btnView.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
        End If

    End Sub
    'Sorting is required to group the LocationName.
    'Location check list causes an issue after selection and causes an error.
    Private Function SortData(ByVal LocationRoles As WIC.Security.UserLocationRoleListItems) As WIC.Security.UserLocationRoleListItems
        ' Returns the same collection reordered so items are grouped by location ID in ascending
        ' order and, within a location, ordered by role name. It first sorts by LocationId to
        ' collect the distinct IDs in ascending order, then sorts by role name and takes each
        ' location's items in that order. For example, (5,Clerk),(2,Nurse),(5,Admin) gives IDs
        ' [2,5] and then (2,Nurse),(5,Admin),(5,Clerk). PopulateDataGrid depends on this grouping.
        Dim uLocation As WIC.Security.UserLocationRoleListItem
        Dim uLocationList As New System.Collections.ArrayList
        Dim uLocationListId As Integer
        Dim uSortedLocation As WIC.Security.UserLocationRoleListItem
        Dim uSortedLocationList As New System.Collections.ArrayList

        LocationRoles.Sort("LocationId", SortDirection.Asc)

        For Each uLocation In LocationRoles
            If Not uLocationList.Contains(uLocation.LocationId) Then
                uLocationList.Add(uLocation.LocationId)
            End If
        Next
        LocationRoles.Sort(RoleNameMappingColumn, SortDirection.Asc)

        For Each uLocationListId In uLocationList
            For Each uLocation In LocationRoles
                ' The Contains test keeps an item from entering the result twice.
                If uLocation.LocationId = uLocationListId AndAlso Not uSortedLocationList.Contains(uLocation) Then
                    uSortedLocationList.Add(uLocation)
                End If
            Next
        Next
        ' The original collection is emptied and refilled, so anyone holding it sees the new
        ' order; the same object is returned.
        LocationRoles.Clear()
        For Each uSortedLocation In uSortedLocationList
            LocationRoles.Add(uSortedLocation)
        Next
        Return LocationRoles
    End Function

    ''' <summary>
    ''' Folds the profile's location-role items into mStaffingAssignments, one row per location, and
    ''' binds the grid to a view sorted by location name, then role names. Names are joined with ",
    ''' " and IDs with ",". For example, (2,Nurse,7),(5,Admin,3),(5,Clerk,4) becomes rows
    ''' 2/Nurse/"7" and 5/"Admin, Clerk"/"3,4". The table's columns must already exist, and Load
    ''' creates them before this runs.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Dim dRow As DataRow
        ' Starts at 0 and tracks the previous item's location. A change of location finishes the
        ' current row and starts a new one.
        Dim LocationId As Integer
        Dim LocationRoles As WIC.Security.UserLocationRoleListItem

        If mUserProfile.UserLocationRoleListItems.Count > 0 Then
            mUserProfile.UserLocationRoleListItems = SortData(mUserProfile.UserLocationRoleListItems)
            dRow = Nothing
            ' Clearing first means a repeat call rebuilds the rows instead of appending. Load
            ' calls this again after OnSetControlValues has already done so.
            mStaffingAssignments.Rows.Clear()

            For Each LocationRoles In mUserProfile.UserLocationRoleListItems
                If LocationRoles.LocationId <> LocationId Then
                    If Not dRow Is Nothing Then ' dRow not empty
                        mStaffingAssignments.Rows.Add(dRow)
                    End If

                    dRow = mStaffingAssignments.NewRow
                    dRow(COL_LOCATIONID) = LocationRoles.LocationId
                    dRow(COL_CLINICNAME) = LocationRoles.ClinicName
                    ' Without view permission on staffing assignments, role names are replaced by
                    ' the not-authorized text. Role IDs are still recorded so the item list can be
                    ' rebuilt on save.
                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanView, _
                                                WIC.Security.FeatureTypeEnum.StaffingAssignments) Then
                        dRow(COL_ROLENAME) = LocationRoles.RoleName
                    Else
                        dRow(COL_ROLENAME) = WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.NotAuthorizedText, _
                                New String() {"Roles"})
                    End If
                    dRow(COL_ROLEID) = LocationRoles.RoleId
                Else
                    If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanView, _
                                                WIC.Security.FeatureTypeEnum.StaffingAssignments) Then
                        dRow(COL_ROLENAME) = dRow(COL_ROLENAME) & ", " & LocationRoles.RoleName
                    Else
                        dRow(COL_ROLENAME) = WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.NotAuthorizedText, _
                                New String() {"Roles"})
                    End If

                    ' IDs are joined with a bare comma, and OpenUserRoleLocation and the OK
                    ' handler split on "," to turn them back into items.
                    dRow(COL_ROLEID) = dRow(COL_ROLEID) & "," & LocationRoles.RoleId
                End If
                LocationId = LocationRoles.LocationId
            Next

            ' The loop adds a row only when the next location starts, so the last location's row
            ' is added here.
            If Not dRow Is Nothing Then
                mStaffingAssignments.Rows.Add(dRow)
            End If
        End If

        ' The grid is unbound while the view is reset, then rebound. The sort names the Location
        ' and Roles columns created in Load.
        dgStaffingAssignments.DataSource = Nothing
        dgStaffingAssignments.ReadOnly = True

        mSortedDataview = mStaffingAssignments.DefaultView
        mSortedDataview.Sort = LocationNameHeaderText & ", Roles"

        dgStaffingAssignments.DataSource = mSortedDataview

    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Name 			: Verify
    ' Description	: Verify all the form inputs
    '
    ' -----------------------------------------------------------------------------------------

    Private Sub Verify()
        ' Collects every failed rule before throwing once, so the user sees all problems together.
        ' Old rules and halo marks are cleared first so earlier failures do not linger. The
        ' FormVerificationException is left for the caller's handler.
        Me.mBrokenRules.Clear()
        Me.ClearHalo()
        Dim nMaxUserLength As Integer
        Dim nMinUserLength As Integer

        nMaxUserLength = WIC.LocalCache.BusinessRules.GetUserIdMaxLength
        nMinUserLength = WIC.LocalCache.BusinessRules.GetUserIdMinLength

        ' Trimmed length is checked against business-rule limits. With a minimum of 4 and a
        ' maximum of 10, a blank ID breaks the required rule, while "ab" breaks the range rule.
        If Me.txtUserId.Text.Trim.Length = 0 Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblUserId.Text}), "", Me.txtUserId.Tag)
        ElseIf Me.txtUserId.Text.Trim.Length < nMinUserLength OrElse Me.txtUserId.Text.Trim.Length > nMaxUserLength Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10033, New String() {lblUserId.Text, nMinUserLength, nMaxUserLength}), "", Me.txtUserId.Tag)
        End If

        If Me.txtFirstName.Text.Trim.Length = 0 Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblFirstName.Text}), "", Me.txtFirstName.Tag)
        End If

        If Me.txtLastName.Text.Trim.Length = 0 Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblLastName.Text}), "", Me.txtLastName.Tag)
        End If
        ' An inactive user needs an inactive date; an empty date picker holds DBNull.
        If Me.chkActive.Checked = False AndAlso Me.uccInactiveDate.Value Is System.DBNull.Value Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblInactiveDate.Text}), "", Me.uccInactiveDate.Tag)
        End If

        ' The variable is required only while its field is enabled, which means a user-specific
        ' default type outside view mode.
        If Me.umePwdDefaultVariable.Enabled And Me.umePwdDefaultVariable.Text.Trim.Length = 0 Then
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblPwdDefaultVariable.Text}), "", Me.umePwdDefaultVariable.Tag)
        End If

        If Me.mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(Me.mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Builds the default password. The user-specific type joins the first letter of the first
    ''' name, the first letter of the last name, the variable text and "##", so Ann, Lee and 42 give
    ''' "AL42##"; an empty name adds nothing. The global type uses the configured reset value, any
    ''' other type gives an empty string, and with no setting the business-rule reset value is used.
    ''' It reads the text boxes, so unsaved on-screen names count.
    ''' </summary>
    Private Function CreateDefaultPassword() As String
        Dim password As String = ""

        If Not Me.mSecuritySetting Is Nothing Then
            Select Case mSecuritySetting.PwdDefaultType
                Case PwdUserSpecific
                    password = Mid(Me.txtFirstName.Text, 1, 1) & _
                        Mid(Me.txtLastName.Text, 1, 1) & Me.umePwdDefaultVariable.Text & _
                        "##"

                Case PwdGlobal
                    password = Me.mSecuritySetting.PwdResetValue
            End Select
        Else
            password = WIC.LocalCache.BusinessRules.GetPasswordResetValue()
        End If

        Return password
    End Function


#End Region

#Region " Public Methods "
    ' -----------------------------------------------------------------------------------------
    ' Name			: SaveUserProfile
    ' Description   : Save the User Profile
    ' -----------------------------------------------------------------------------------------

    Private Sub SaveUserProfile()

        ' Encrypts mUnencryptedPassword into the profile, serializes the profile to XML and sends
        ' it to the security service. It relies on mUnencryptedPassword being set beforehand: by
        ' isPasswordDifferentThanDefault in edit mode, or by CreateDefaultPassword on add and
        ' reset. An error reply becomes a message box and sets mUserExist. On success it either
        ' refreshes the current user's credentials or shows the initial password.
        Dim cryptProvider As DRALENIA.BPDS.Security.CryptographicProvider
        Dim key As String = ""
        Dim crptographicProviderKey As String
        Dim crptographicProviderSaltValue As String
        Dim ErrInfo As String
        Dim profileTranslator As Translator
        Dim eMessage As String

        crptographicProviderKey = String.Empty
        crptographicProviderSaltValue = String.Empty
        cryptProvider = New DRALENIA.BPDS.Security.CryptographicProvider()
        WIC.Common.Utilities.GetParts(crptographicProviderKey, crptographicProviderSaltValue)

        Me.mUserProfile.Password = cryptProvider.Encrypt(Me.mUnencryptedPassword, _
                                    crptographicProviderKey, crptographicProviderSaltValue)

        ' The flag is reset before each attempt so an earlier failure does not block a later
        ' success.
        Me.mUserExist = False
        profileTranslator = New Translator
        ' The variable is copied from its field here as well, because the reset path saves without
        ' going through the OK handler.
        Me.mUserProfile.PwdDefaultVariable = Me.umePwdDefaultVariable.Text
        profileTranslator.toXML(Me.mUserProfile, UserProfileInformation)

        ErrInfo = WIC.ServiceAgents.ServiceInstance.SecurityServices.SaveUserProfile(Me.UserProfileInformation)

        ' The service signals failure with a reply that starts with "<ERROR "; any other reply
        ' counts as success.
        If ErrInfo.StartsWith("<ERROR ") Then

            ' A primary-key violation in the reply is reported as an existing profile for this
            ' user ID.
            If ErrInfo.Contains("Violation of PRIMARY KEY constraint") Then

                eMessage = WIC.Common.ResourceManager.GetString(10105) + "  There is already a User Profile for " + _
                                                                                    Me.mUserProfile.UserId + "."

            Else

                ' Takes the text between the first ">" and the last "<". For "<ERROR code=1>Disk
                ' full</ERROR>", start is 14 and stop is 23, so the substring length is 23 - 14 =
                ' 9, giving "Disk full".
                Dim startOfMessage As Integer = ErrInfo.IndexOf(">") + 1
                Dim stopOfMessage As Integer = ErrInfo.LastIndexOf("<")
                Dim other As Integer = ErrInfo.Length - (stopOfMessage - startOfMessage)
                eMessage = "Unable to save User Profile." + Environment.NewLine + Environment.NewLine + _
                                                                        ErrInfo.Substring(startOfMessage, ErrInfo.Length - other)

            End If
            MsgBox(eMessage, MsgBoxStyle.Exclamation, Me.Text)
            ' This flag keeps the OK dialog open and suppresses the reset confirmation message.
            mUserExist = True
        Else
            Dim user As New WIC.Security.User
            Dim uString As String
            Dim authenticationManager As WIC.Shared.Security.AuthenticationManager
            Dim roles As WIC.Security.Roles


            ' After a successful save, the user record is read back from the service.
            uString = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUser(Me.mUserProfile.UserId)
            profileTranslator.fromXML(uString, CType(user, DRALENIA.BPDS.BusinessObject))

            'runtime security issue
            If Mode = FormModeTypeEnum.EditMode And user.Password.Equals(Me.mUserProfile.Password) = False Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name.ToUpper = Me.txtUserId.Text.Trim.ToUpper Then
                    user.Password = Me.mUserProfile.Password
                    authenticationManager = New WIC.Shared.Security.AuthenticationManager()
                    authenticationManager.CurrentUser = user
                    ' Roles are taken from the current principal before it is replaced, so the
                    ' rebuilt principal keeps the same roles.
                    roles = CType(System.Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).Roles
                    System.Threading.Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(user, roles)
                    WIC.ServiceAgents.ServiceInstance.ResetSecurityCredentials()
                End If
            ElseIf Mode = FormModeTypeEnum.AddMode Then
                ' Only a newly added user gets this message; an edit save shows nothing here.
                MessageBox.Show("The password was set to " & Me.mUnencryptedPassword & _
                                " for " & Me.mUserProfile.UserId & ".", _
                            Me.Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        profileTranslator = Nothing

    End Sub

#End Region

#Region " Event Handlers "

    ' -----------------------------------------------------------------------------------------
    ' Name 			: frmUserProfile_Load
    ' Description	: Instructions to execute upon loading
    ' -----------------------------------------------------------------------------------------
    Private Sub frmUserProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Works in a fixed order: security settings, field limits, table columns and grid style,
        ' then the profile load and OnSetControlValues, EnableDisableControls, PopulateDataGrid
        ' and a sync of the date picker. Any exception goes to HandleException, and the cursor is
        ' restored in Finally.
        Dim col_Location As DataColumn
        Dim col_Locationid As DataColumn
        Dim col_Roles As DataColumn
        Dim col_RoleIds As DataColumn
        Dim LocationWidth As Integer
        Dim StaffingAssignmentsTableStyle As DataGridTableStyle

        Try
            Dim userProfileManager As DRALENIA.BPDS.DataAccess.Translator

            userProfileManager = New DRALENIA.BPDS.DataAccess.Translator
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Only the first returned setting is used; an empty or missing result leaves
            ' mSecuritySetting as Nothing.
            Me.mSecuritySettings = WIC.ServiceAgents.Instance.SecurityServicesAgent.GetSecuritySettings()
            If Not Me.mSecuritySettings Is Nothing AndAlso Me.mSecuritySettings.Count > 0 Then
                Me.mSecuritySetting = Me.mSecuritySettings(0)
            Else
                Me.mSecuritySetting = Nothing
            End If

            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WICMgmt, MainExecutableModeEnum.Standard)
            Me.Icon = WIC.Common.ResourceManager.GetIcon(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.UserProfile, WIC.Common.ResourceManager.IconDimension.Small)

            ' The user ID and name fields take length and pattern limits from business rules.
            ' Verify checks the user ID length again, including the minimum.
            Me.txtUserId.MaxLength = WIC.LocalCache.BusinessRules.GetUserIdMaxLength

            Me.txtUserId.Pattern = WIC.LocalCache.BusinessRules.GetUserIdPattern

            Me.txtFirstName.Pattern = WIC.LocalCache.BusinessRules.GetPersonFirstNamePattern
            Me.txtFirstName.MaxLength = WIC.LocalCache.BusinessRules.GetPersonFirstNameLength

            Me.txtMiddleInitial.Pattern = WIC.LocalCache.BusinessRules.GetPersonMiddleInitialPattern

            Me.txtLastName.Pattern = WIC.LocalCache.BusinessRules.GetPersonLastNamePattern
            Me.txtLastName.MaxLength = WIC.LocalCache.BusinessRules.GetPersonLastNameLength

            ' This column order fixes the COL_ positions. The "Location" and "Roles" names are
            ' also the ones the view sort uses.
            col_Locationid = New DataColumn("LocationId", System.Type.GetType("System.String"))
            col_Location = New DataColumn(LocationNameHeaderText, System.Type.GetType("System.String"))
            col_Roles = New DataColumn("Roles", System.Type.GetType("System.String"))
            col_RoleIds = New DataColumn("RoleIds", System.Type.GetType("System.String"))

            With Me.mStaffingAssignments
                .Columns.Add(col_Locationid)
                .Columns.Add(col_Location)
                .Columns.Add(col_Roles)
                .Columns.Add(col_RoleIds)
            End With

            ' Location and role columns each take half the grid width, so a 400-pixel grid gives
            ' 200 to each. The two ID columns get width 0, which hides them.
            LocationWidth = CInt(dgStaffingAssignments.Width / 2)
            StaffingAssignmentsTableStyle = New DataGridTableStyle

            With StaffingAssignmentsTableStyle
                ' "Locations" matches the DataTable name, which is how the style attaches to the
                ' bound table.
                .MappingName = "Locations"
                .RowHeadersVisible = False

                GuiUtils.AddColumnToTableStyle(StaffingAssignmentsTableStyle, "LocationId", "LocationId", _
                                        0, "", HorizontalAlignment.Left, False)

                GuiUtils.AddColumnToTableStyle(StaffingAssignmentsTableStyle, LocationNameHeaderText, LocationNameHeaderText, _
                                        LocationWidth, "", HorizontalAlignment.Left, False)

                GuiUtils.AddColumnToTableStyle(StaffingAssignmentsTableStyle, "Roles", RoleNameHeaderText, _
                                        LocationWidth, "", HorizontalAlignment.Left, False)

                GuiUtils.AddColumnToTableStyle(StaffingAssignmentsTableStyle, "RoleIds", "RoleIds", _
                                        0, "", HorizontalAlignment.Left, False)
            End With

            Me.dgStaffingAssignments.TableStyles.Add(StaffingAssignmentsTableStyle)
            'Command to ensure the DataGrid header is displayed.
            Me.dgStaffingAssignments.BindingContext = New BindingContext()

            ' Disable the buttons if there is no data
            If Me.mUserProfile.UserLocationRoleListItems.Count = 0 Then
                Me.btnView.Enabled = False
                Me.btnEdit.Enabled = False
                Me.btnDelete.Enabled = False
            End If

            ' Reset is enabled again below only in edit mode, so it never runs for an unsaved new
            ' user.
            btnResetPassword.Enabled = False

            If Mode = FormModeTypeEnum.ViewMode Then

                ' View and edit mode deserialize the service XML into mUserProfile; add mode skips
                ' this and keeps the blank profile.
                Me.UserProfileInformation = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfile(Me.UserId)
                userProfileManager.fromXML(Me.UserProfileInformation, CType(mUserProfile, DRALENIA.BPDS.BusinessObject))

                If Not Me.mUserProfile Is Nothing Then
                    Me.OnSetControlValues()
                End If

            ElseIf Mode = FormModeTypeEnum.EditMode Then

                Me.UserProfileInformation = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfile(Me.UserId)
                userProfileManager.fromXML(Me.UserProfileInformation, CType(mUserProfile, DRALENIA.BPDS.BusinessObject))

                If Not Me.mUserProfile Is Nothing Then
                    Me.OnSetControlValues()
                End If
                btnResetPassword.Enabled = True
            End If

            ' This must follow OnSetControlValues because the edit-mode password comparison needs
            ' the loaded names. PopulateDataGrid also runs in add mode, which binds the empty
            ' table.
            EnableDisableControls()
            PopulateDataGrid()

            ' Called directly to sync the date picker with the checkbox whether or not a
            ' state-change event fired; a checked box clears and locks the date.
            chkActive_CheckStateChanged(sender, e)
        Catch ex As Exception

            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Opens the staffing-assignment dialog in the given mode, after checking view permission on
    ''' staffing assignments. When that dialog returns OK in add or edit mode, the row for the
    ''' returned location is updated or added, the grid is rebound, and the profile's item list is
    ''' rebuilt from the sorted view with role IDs and names.
    ''' </summary>
    Sub OpenUserRoleLocation(ByVal Mode As FormModeTypeEnum)
        Dim UserLocationRoleListItem As WIC.Security.UserLocationRoleListItem
        Dim Newrow As DataRow
        Dim Rows As DataRowView
        Dim BlockofLocationsResult As System.Text.StringBuilder = Nothing
        Dim RoleIds() As String = Nothing
        Dim i As Integer = 0
        Dim LocationFound As Boolean = False
        Dim RoleNames() As String = Nothing

        Try
            UserLocationRoleListItem = Nothing
            BlockofLocationsResult = Nothing

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                                WIC.Security.AccessLevelTypeEnum.CanView, _
                                                WIC.Security.FeatureTypeEnum.StaffingAssignments) = False Then
                Me.RaiseBusinessException(Rule.LevelTypeEnum.Major, _
                WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.NotAuthorizedText, _
                                                New String() {"Roles"}))

            End If

            Using frmStaffingAssignments As New frmStaffingAssignments

                With frmStaffingAssignments
                    ' The null-conditional clone copies the icon only when one is set; otherwise
                    ' the child gets Nothing.
                    .Icon = CType(Me.Icon?.Clone, System.Drawing.Icon)
                    .FormMode = Mode
                    .UserName = WIC.Common.Utilities.FormatPersonName(Me.txtFirstName.Text, Me.txtMiddleInitial.Text, Me.txtLastName.Text)
                    .UserLocationRoleListItems = mUserProfile.UserLocationRoleListItems
                    ' View and edit pass the selected row's joined role names, role IDs and
                    ' location ID, read from the view at mRowIndex; add passes no row.
                    If Mode <> FormModeTypeEnum.AddMode Then
                        .RoleNames = Me.mSortedDataview.Item(mRowIndex).Item("Roles")
                        .RoleIds = Me.mSortedDataview.Item(mRowIndex).Item("RoleIds")
                        .LocationId = Me.mSortedDataview.Item(mRowIndex).Item("Locationid")
                    End If

                    If frmStaffingAssignments.ShowDialog() = DialogResult.OK AndAlso Not Mode = FormModeTypeEnum.ViewMode Then

                        ' A matching location ID updates the existing row, so each location keeps
                        ' a single row; otherwise a new row is added.
                        For Each Newrow In mStaffingAssignments.Rows
                            If Newrow(COL_LOCATIONID) = frmStaffingAssignments.LocationId Then
                                Newrow(COL_CLINICNAME) = frmStaffingAssignments.LocationName
                                Newrow(COL_ROLENAME) = frmStaffingAssignments.RoleNames

                                Newrow(COL_ROLEID) = frmStaffingAssignments.RoleIds
                                LocationFound = True
                                Exit For
                            End If
                        Next

                        If Not LocationFound Then
                            Newrow = mStaffingAssignments.NewRow
                            Newrow(COL_LOCATIONID) = frmStaffingAssignments.LocationId
                            Newrow(COL_CLINICNAME) = frmStaffingAssignments.LocationName
                            Newrow(COL_ROLENAME) = frmStaffingAssignments.RoleNames
                            Newrow(COL_ROLEID) = frmStaffingAssignments.RoleIds

                            mStaffingAssignments.Rows.Add(Newrow)
                        End If

                        ' The grid is unbound and rebound so it reflects the changed table under
                        ' the same sort.
                        dgStaffingAssignments.DataSource = Nothing
                        mSortedDataview = mStaffingAssignments.DefaultView
                        mSortedDataview.Sort = LocationNameHeaderText & ", Roles"
                        dgStaffingAssignments.DataSource = mSortedDataview

                        ' Each row is split back into items: "Admin, Clerk" with "3,4" becomes
                        ' (3,Admin) and (4,Clerk), and Trim drops the space after each comma.
                        ' Names and IDs pair by position, so role names must not contain commas.
                        mUserProfile.UserLocationRoleListItems.Clear()

                        For Each Rows In mSortedDataview
                            RoleIds = Convert.ToString(Rows(COL_ROLEID)).Split(",")
                            RoleNames = Convert.ToString(Rows(COL_ROLENAME)).Split(",")

                            For i = 0 To RoleIds.Length - 1
                                UserLocationRoleListItem = New WIC.Security.UserLocationRoleListItem
                                With UserLocationRoleListItem
                                    .UserId = Me.mUserProfile.UserId
                                    .LocationId = Rows(COL_LOCATIONID)
                                    .RoleId = Convert.ToInt32(RoleIds(i))
                                    .RoleName = RoleNames(i).Trim
                                    Me.mUserProfile.UserLocationRoleListItems.Add(UserLocationRoleListItem)
                                End With

                            Next

                        Next
                    End If
                End With

            End Using

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            BlockofLocationsResult = Nothing
            UserLocationRoleListItem = Nothing
            RoleIds = Nothing
            RoleNames = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Exceptions from the child dialog, including a refused permission, go to HandleException.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try

            OpenUserRoleLocation(FormModeTypeEnum.ViewMode)
        Catch se As Exception

            HandleException(se, Me.Text)
        End Try

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            OpenUserRoleLocation(FormModeTypeEnum.AddMode)

        Catch se As Exception

            HandleException(se, Me.Text)
        End Try


    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            OpenUserRoleLocation(FormModeTypeEnum.EditMode)

        Catch se As Exception
            HandleException(se, Me.Text)
        End Try


    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Name 			: btnOK_Click
    ' Description	: Click handler for OK button
    '		
    ' -----------------------------------------------------------------------------------------

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' In add and edit mode this validates, copies the controls into mUserProfile, rebuilds the
        ' location-role items from the sorted view, saves, and closes with OK only when the save
        ' reported no error. View mode just closes with OK.
        Dim eMessage As String = String.Empty
        Dim RoleIds() As String
        Dim UserLocationRoleListItem As WIC.Security.UserLocationRoleListItem
        Dim RowView As DataRowView
        Dim i As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try

            If Not Mode = FormModeTypeEnum.ViewMode Then
                ' Verify throws on broken rules; the catch below shows them and nothing is copied
                ' or saved.
                Verify()

                Me.mUserProfile.UserId = Me.txtUserId.Text
                Me.mUserProfile.FirstName = Me.txtFirstName.Text
                Me.mUserProfile.MiddleInitial = Me.txtMiddleInitial.Text
                Me.mUserProfile.LastName = Me.txtLastName.Text
                Me.mUserProfile.PwdDefaultVariable = Me.umePwdDefaultVariable.Text

                If Mode = FormModeTypeEnum.AddMode Then
                    ' The default password is built from the names just entered, and the password
                    ' date is set to today.
                    Me.mUnencryptedPassword = CreateDefaultPassword()

                    Me.mUserProfile.PasswordSetDate = Date.Today.ToShortDateString
                    Me.mUserProfile.PwdChangeNextLogin = True

                End If

                ' An empty date picker is stored as MinValue, which OnSetControlValues reads back
                ' as an active user.
                If Me.uccInactiveDate.Value Is System.DBNull.Value Then
                    Me.mUserProfile.InactiveDate = Date.MinValue
                Else
                    Me.mUserProfile.InactiveDate = CType(Me.uccInactiveDate.Value, Date)
                End If
                If Me.chkActive.Checked Then
                    Me.mUserProfile.IsActive = True
                Else
                    Me.mUserProfile.IsActive = False
                End If


                ' The first checked button in this order wins. If none is checked, DefaultView
                ' keeps its current value.
                If Me.radOnsite.Checked Then
                    Me.mUserProfile.DefaultView = OnsiteViewCode

                ElseIf Me.radLocal.Checked Then
                    Me.mUserProfile.DefaultView = LocalViewCode

                ElseIf Me.radStatewide.Checked Then
                    Me.mUserProfile.DefaultView = StatewideViewCode

                ElseIf Me.radAppointments.Checked Then
                    Me.mUserProfile.DefaultView = AppointmentsViewCode
                ElseIf Me.radAgency.Checked Then
                    Me.mUserProfile.DefaultView = AgencyViewCode
                End If

                ' This runs after the add-mode assignment above, so the checkbox state is the
                ' value saved in every mode.
                Me.mUserProfile.PwdChangeNextLogin = Me.chkPwdChangeNextLogin.Checked()
                ' Items are rebuilt from the view with only user, location and role IDs. Deletions
                ' made through the view take effect here.
                Me.mUserProfile.UserLocationRoleListItems.Clear()

                For Each RowView In mSortedDataview
                    RoleIds = Convert.ToString(RowView.Item(COL_ROLEID)).Split(",")

                    For i = 0 To RoleIds.Length - 1
                        UserLocationRoleListItem = New WIC.Security.UserLocationRoleListItem
                        With UserLocationRoleListItem
                            .UserId = Me.mUserProfile.UserId
                            .LocationId = RowView.Item(COL_LOCATIONID)
                            .RoleId = Convert.ToInt32(RoleIds(i))
                            Me.mUserProfile.UserLocationRoleListItems.Add(UserLocationRoleListItem)
                        End With

                    Next
                Next

                ' A save runs when properties changed, when the profile is new, or when it has any
                ' assignment.
                If Me.mUserProfile.PropertyValuesHaveChanged() = True Or Me.mUserProfile.IsNew = True Or Me.mUserProfile.UserLocationRoleListItems.Count > 0 Then
                    SaveUserProfile()
                End If
                ' After a failed save the dialog stays open for correction. If no save ran, the
                ' flag keeps its value from any earlier attempt.
                If Not mUserExist Then
                    Me.DialogResult = DialogResult.OK
                End If
            Else
                Me.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------
    ' Name 			: btnCancel_Click
    ' Description	: Click handler for Cancel button
    '		
    ' -----------------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Nothing is saved here, but a password reset already saved by the reset button remains
        ' saved.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected row through the view. The profile's item list is
    ''' untouched until OK rebuilds it, and a DataView lists only current rows, so the deleted row
    ''' leaves the grid at once.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim eMessage As String

        Try
            eMessage = WIC.Common.ResourceManager.GetString(10617, New String() {"delete", Me.grpStaffingAssignments.Text})

            If MyBase.AskQuestion(eMessage, Me.Text) = DialogResult.Yes Then

                Me.mSortedDataview.Delete(Me.mRowIndex)
                Me.dgStaffingAssignments.Refresh()

                'buttons disabled if there are no roles
                If Me.dgStaffingAssignments.VisibleRowCount > 0 Then
                    btnView.Enabled = True
                    Me.btnEdit.Enabled = True
                    Me.btnDelete.Enabled = True
                Else
                    btnView.Enabled = False
                    Me.btnEdit.Enabled = False
                    Me.btnDelete.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgStaffingAssignments_SelectionChanged() Handles dgStaffingAssignments.SelectionChanged

        ' The grid is bound to mSortedDataview, so this row number indexes that view.
        Me.mRowIndex = Me.dgStaffingAssignments.CurrentCell.RowNumber

        ' Edit and Delete stay off in view mode even when rows exist.
        If Me.dgStaffingAssignments.VisibleRowCount > 0 Then
            btnView.Enabled = True
            Me.btnEdit.Enabled = (Me.Mode <> FormModeTypeEnum.ViewMode)
            Me.btnDelete.Enabled = (Me.Mode <> FormModeTypeEnum.ViewMode)
        Else
            btnView.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A checked box clears and locks the inactive date. An unchecked box unlocks it, except in
    ''' view mode.
    ''' </summary>
    Private Sub chkActive_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActive.CheckStateChanged
        If Me.chkActive.Checked Then
            Me.uccInactiveDate.Enabled = False
            Me.uccInactiveDate.Value = System.DBNull.Value
        Else
            Me.uccInactiveDate.Enabled = (Mode <> FormModeTypeEnum.ViewMode)
        End If
    End Sub

    ''' <summary>
    ''' Reset is enabled only in edit mode. It checks the variable field, checks reset permission,
    ''' asks for confirmation, then builds the default password, forces a change at next login,
    ''' clears the lockout and saves at once without waiting for OK.
    ''' </summary>
    Private Sub btnResetPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetPassword.Click
        Dim result As DialogResult

        Try
            Me.mBrokenRules.Clear()
            Me.ClearHalo()

            ' A blank variable blocks the reset only while its field is enabled, because only then
            ' is the default built from it.
            If Me.umePwdDefaultVariable.Text.Trim.Length = 0 And Me.umePwdDefaultVariable.Enabled = True Then

                If Me.umePwdDefaultVariable.Enabled And Me.umePwdDefaultVariable.Text.Trim.Length = 0 Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Major, WIC.Common.ResourceManager.GetString(10604, New String() {lblPwdDefaultVariable.Text}), "", Me.umePwdDefaultVariable.Tag)
                End If

                If Me.mBrokenRules.Count > 0 Then
                    Throw New FormVerificationException(Me.mBrokenRules)
                End If

            End If

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                                   WIC.Security.AccessLevelTypeEnum.CanEdit, _
                                   WIC.Security.FeatureTypeEnum.ResetPassword) = True Then


                result = MessageBox.Show("Do you want to reset the password for user " & Me.txtUserId.Text.Trim() & " to the system default value?", "Confirm Reset Password", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = System.Windows.Forms.DialogResult.Yes Then

                    mUnencryptedPassword = Me.CreateDefaultPassword
                    mUserProfile.PwdChangeNextLogin = True
                    ' The checkbox is locked because the reset has just forced the flag on.
                    Me.chkPwdChangeNextLogin.Enabled = False

                    ' Clears the lockout state so the user can sign in with the new password.
                    mUserProfile.IsLockedOut = False
                    mUserProfile.SetLockedOutDtTm = False
                    mUserProfile.LockedOutDtTm = Date.MinValue

                    mUserProfile.PasswordSetDate = Date.Today.ToShortDateString

                    ' The save uses mUserProfile as loaded, apart from the variable field and the
                    ' password. Other on-screen edits are saved only by OK, yet the default
                    ' password is built from the names currently on screen.
                    Me.SaveUserProfile()

                    ' The password is shown only when the save reported no error.
                    If Not Me.mUserExist Then
                        MessageBox.Show("The password was set to " & Me.mUnencryptedPassword & _
                                    " for " & Me.mUserProfile.UserId & ".", _
                                "Reset Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                '(Current user) is not authorized to (reset) (password).
                MsgBox(WIC.Common.ResourceManager.GetString(WIC.Security.FeatureSpecificMessageEnum.CurrentUserNotAuthorized, New String() {"reset", "password"}), _
                MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
