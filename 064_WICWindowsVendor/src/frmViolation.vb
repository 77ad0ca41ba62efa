' Dialog for recording a vendor violation, or for showing a saved one read-only. On load, the
' staff and active violation-type combo boxes are filled first, and then the form mode is applied.
' In read-only mode, the stored violation is fetched by the base form's occurrence id and copied
' into the controls. In add mode, OK validates the fields through Verify and serializes a new
' Violation to XML. It then saves that through the vendor service and replaces the base occurrence
' with the follow-up activity the service returns. Choosing a violation type fills in that type's
' default sanction points, and users without permission cannot type their own.
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Vendor

Public Class frmViolation
    Inherits frmDialogBase

#Region "Constants"
    Private Const WindowTitle As String = "Violation Found"
    Private Const CancelText As String = "Close"
    Private Const EnterKey As String = "13"
    Private Const ViolationTypeCategory As String = "State"
#End Region

#Region "Class-level Variables"
    ''' <summary>
    ''' Active violation types, sorted by SortValue; it is the combo's data source and the list that
    ''' the selection handler searches for default points.
    ''' </summary>
    Private mViolationTypes As New ViolationTypes
    ''' <summary>
    ''' Reused on each Verify call and cleared at its start, so each OK press reports only the
    ''' current set of errors.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mViolation As Violation
    ''' <summary>
    ''' Starts True and is only recalculated in add mode; in read-only mode the points box is
    ''' disabled instead.
    ''' </summary>
    Private mUserCanChangeSanctionPoints As Boolean = True
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Backed by the base form's field; set it before the form loads, because Initialize and
    ''' EnableDisableControls read it during Load.
    ''' </summary>
    Public Property FormMode() As Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the violation built by the last OK press; it is assigned before the save call, so it
    ''' is filled even if saving then fails.
    ''' </summary>
    Public Property Violation() As Violation
        Get
            Return mViolation
        End Get
        Set(ByVal Value As Violation)
            mViolation = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' A Nothing icon leaves the form's default icon in place.
    ''' </summary>
    Public Sub New(ByVal icon As Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If
    End Sub
#End Region

#Region "Initiation Methods"
    Private Sub LoadViolationTypes()
        Dim LocalData As New LocalReferenceData()
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters()

        Try
            ' The handler is detached while the data source is bound, because binding moves the
            ' selection and would otherwise run the points lookup partway through. It is
            ' reattached once the combo is reset to no selection.
            RemoveHandler cboViolationType.SelectedIndexChanged, AddressOf cboViolationType_SelectedIndexChanged

            ' Only rows whose Active column equals "Y" are read from the local reference data.
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mViolationTypes = New ViolationTypes
            LocalData.GetData(LocalReferenceData.TableEnum.ViolationTypes, WIC.Vendor.Mapping.ViolationTypeMapping.GetMappings, mViolationTypes, Filters, False)
            mViolationTypes.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboViolationType
                If mViolationTypes.Count > 0 Then
                    ' Establish the BindingContext with the ComboBox.  Otherwise the form DataBindings seem to suffage.
                    .BindingContext = New BindingContext()
                    .DisplayMember = "Description"
                    .ValueMember = "ViolationTypeId"
                    .DataSource = mViolationTypes
                    ' No type is preselected, so the user must choose one; Verify rejects
                    ' SelectedIndex -1.
                    .SelectedIndex = -1
                End If
            End With

            AddHandler cboViolationType.SelectedIndexChanged, AddressOf cboViolationType_SelectedIndexChanged

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadStaffMembers()
        LoadUserProfiles(cboStaffMember)
    End Sub

    Private Sub Initialize()
        Dim objVendor As New Violation()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim theViolation As String

        ' Only read-only mode changes the controls here; in add mode the designer's settings are
        ' left as they are.
        EnableDisableControls()

        If FormMode = Common.FormModeTypeEnum.ReadOnly Then
            theViolation = ServiceAgents.ServiceInstance.VendorServices().GetViolation(mOccurence.OccurenceID)
            translator.fromXML(theViolation, objVendor)

            LoadViolationTypes()

            uccDateIdentified.Text = objVendor.IdentifiedDate
            uccDateOccurred.Text = objVendor.OccurredDate
            cboViolationType.SelectedValue = objVendor.ViolationTypeCode
            ' Works only because Load fills the staff combo before calling Initialize.
            cboStaffMember.SelectedValue = objVendor.UserId
            txtSourceOfViolation.Text = objVendor.ViolationSource
            txtNumberOfPoints.Text = objVendor.SanctionPoints
        Else
            'Adding a violation
            LoadViolationTypes()
            ' for #9824
            mUserCanChangeSanctionPoints = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.UpdateSanctionPointsAnyTime)
            ' Without the permission, the box becomes read-only, and the key handlers below
            ' explain the refusal.
            txtNumberOfPoints.ReadOnly = Not mUserCanChangeSanctionPoints
        End If
    End Sub

    Private Sub EnableDisableControls()
        If FormMode = Common.FormModeTypeEnum.ReadOnly Then
            txtNumberOfPoints.Enabled = False
            uccDateIdentified.Enabled = False
            uccDateOccurred.Enabled = False
            cboViolationType.Enabled = False
            cboStaffMember.Enabled = False
            txtSourceOfViolation.Enabled = False
            ' Hiding OK means nothing can be saved in read-only mode, and Cancel is relabelled as
            ' the way to close.
            btnOK.Visible = False
            btnCancel.Text = CancelText
        End If
    End Sub

#End Region

#Region "Validation Methods"

    ''' <summary>
    ''' Runs every check and collects all failures before reporting any of them. In Finally, a
    ''' non-empty rule list is thrown as a FormVerificationException, which the OK handler passes to
    ''' HandleException, so the dialog stays open. The cursor reset after that throw is skipped, and
    ''' the caller's Finally restores the cursor.
    ''' </summary>
    Private Sub Verify()
        Dim objRM As New ResourceManager()

        Me.Cursor = Cursors.WaitCursor
        mBrokenRules.Clear()
        ClearHalo()

        Try
            If uccDateIdentified.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10032).Replace("{Control Label}", lblDateIdentified.Text), "", CStr(uccDateIdentified.Tag))
            End If

            If Not uccDateIdentified.Value Is DBNull.Value Then
                ' Only future dates fail; today is accepted.
                If uccDateIdentified.Value > Date.Today Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10516).Replace("{Control Label}", lblDateIdentified.Text), "", CStr(uccDateIdentified.Tag))
                End If
            End If

            If uccDateOccurred.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10032).Replace("{Control Label}", lblDateOccurred.Text), "", CStr(uccDateOccurred.Tag))
            End If
            If Not uccDateOccurred.Value Is DBNull.Value Then
                If uccDateOccurred.Value > Date.Today Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10516).Replace("{Control Label}", lblDateOccurred.Text), "", CStr(uccDateOccurred.Tag))
                End If
            End If

            If (uccDateIdentified.Value Is DBNull.Value) = False And (uccDateOccurred.Value Is DBNull.Value) = False Then
                ' Worked example: occurred on the 10th and identified on the 8th gives 10 > 8, so
                ' an error is added. Equal dates pass.
                If uccDateOccurred.Value > uccDateIdentified.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Date Identified must be greater than or equal to the Date Occurred.", "", CStr(uccDateIdentified.Tag))
                End If
            End If

            If cboViolationType.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10041).Replace("{Control Label}", lblTypeOfViolation.Text), "", CStr(cboViolationType.Tag))
            End If

            If cboStaffMember.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10041).Replace("{Control Label}", lblStaffInitiatingAction.Text), "", CStr(cboStaffMember.Tag))
            End If

            If txtSourceOfViolation.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objRM.GetString(10032).Replace("{Control Label}", lblSourceOfViolation.Text), "", CStr(txtSourceOfViolation.Tag))
            End If

        Catch ex As Exception
            Throw ex

        Finally
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Data Access Methods"
    ''' <summary>
    ''' The combo is bound only when the security service returns at least one profile, sorted by
    ''' staff name. Failures are passed to HandleException, so the form still loads with an empty
    ''' list.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)
        Dim profiles As New UserProfiles()
        Dim profilesXml As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            profilesXml = ServiceAgents.ServiceInstance.SecurityServices().GetUserProfiles()
            translator.fromXML(profilesXml, profiles)

            If profiles.Count > 0 Then
                profiles.Sort("StaffMember", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboBox
                    ' Establish the BindingContext with the ComboBox.  Otherwise the form DataBindings seem to suffage
                    .BindingContext = New BindingContext()
                    .DataSource = profiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            ' Clearing the local variable does not unbind the list, because the combo keeps its
            ' own reference through DataSource.
            profiles = Nothing
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmViolation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file path is built under the application's base directory, and F1 opens the
        ' topic given by the keyword below.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Windows, WIC.Common.HelpIntegration.MainExecutableModeEnum.None)

        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        HelpProvider1.SetHelpKeyword(Me, "380")

        Try
            Me.Text = WindowTitle
            ' Staff members are loaded before Initialize so that the read-only path can select the
            ' saved staff member by UserId.
            LoadStaffMembers()
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen type in the cached list and copies the first match's sanction points
    ''' into the box. If nothing matches, the current text is kept.
    ''' </summary>
    Private Sub cboViolationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboViolationType.SelectedIndexChanged
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim objViolationTypes As New ViolationTypes()

        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ViolationTypeId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cboViolationType.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            objViolationTypes = CType(mViolationTypes.Search(filters), ViolationTypes)

            If objViolationTypes.Count > 0 Then
                txtNumberOfPoints.Text = objViolationTypes.Item(0).SanctionPoints
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim objViolation As New Violation
        Dim occurredDate As Date
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim serializedData As String
        Dim lastError As String

        serializedData = String.Empty

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Throws when any rule fails, which skips the save and leaves DialogResult unset.
            Verify()

            ' The date passed to the service comes from the base occurrence's start date, not from
            ' the Date Occurred field.
            occurredDate = MyBase.mOccurence.StartDate

            objViolation.ViolationTypeCode = cboViolationType.SelectedValue
            objViolation.ViolationSource = txtSourceOfViolation.Text
            objViolation.OccurredDate = uccDateOccurred.Text
            objViolation.IdentifiedDate = uccDateIdentified.Text
            ' Blank or whitespace text becomes 0, and " 5 " parses to 5. Non-numeric text throws
            ' and is reported through HandleException.
            objViolation.SanctionPoints = If(txtNumberOfPoints.Text.Trim.Length = 0, 0, Integer.Parse(txtNumberOfPoints.Text))
            objViolation.UserId = cboStaffMember.SelectedValue
            objViolation.VendorId = MyBase.mOccurence.VendorId
            objViolation.CreateUserId = ApplicationManager.CurrentStaffMember.Identity.Name
            objViolation.ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name

            mViolation = objViolation

            Dim viol As New FollowupActivity()

            translator.toXML(objViolation, serializedData)

            ' The service's return value is treated as the XML of a FollowupActivity, not as a
            ' plain error string.
            lastError = ServiceAgents.ServiceInstance.VendorServices().SaveViolation(occurredDate, mParentId, mParentIsAnEvent, serializedData, "", CType(DraleniaActionTypeEnum.Add, String))

            'Create occurrence object
            translator.fromXML(lastError, viol)
            ' The points and type code are copied from the submitted violation onto the returned
            ' activity before it replaces the base occurrence.
            viol.SanctionPoints = objViolation.SanctionPoints
            viol.ViolationTypeCode = objViolation.ViolationTypeCode

            MyBase.mOccurence = viol

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Top-row digit keys have key values equal to the character codes for "0" to "9", and the
    ''' numpad digits are checked separately. Only digit presses are suppressed, and only when the
    ''' user lacks the permission.
    ''' </summary>
    Private Sub txtNumberOfPoints_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumberOfPoints.KeyDown
        ' only check if the person typed something between 0 and 9
        If (Chr(e.KeyValue) >= "0" And Chr(e.KeyValue) <= "9") Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) Then
            'Does the user have permission to update sanction points
            If Not mUserCanChangeSanctionPoints Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before KeyDown for the same digit keys and shows the permission message. Marking the
    ''' key as an input key keeps it routed to the text box, where KeyDown then suppresses it.
    ''' </summary>
    Private Sub txtNumberOfPoints_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txtNumberOfPoints.PreviewKeyDown
        ' only check if the person typed something between 0 and 9
        If (Chr(e.KeyValue) >= "0" And Chr(e.KeyValue) <= "9") Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) Then
            'Does the user have permission to update sanction points
            If Not mUserCanChangeSanctionPoints Then
                MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.ModificationsToTheField), "edit", "Sanction Points"), MsgBoxStyle.Exclamation, Me.Text)
                e.IsInputKey = True
            End If
        End If
    End Sub

#End Region
End Class
