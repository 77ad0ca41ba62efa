' Lets a user create, edit or view one rebate agreement and browse the rebate schedules and items
' attached to it. On Load, Initialize fills the commodity and state combos from reference data. In
' Add mode it then blanks the fields. Otherwise it fetches the agreement's schedules from the
' financial service, copies the agreement into the controls and builds the product tree for the
' newest schedule. Leaving the agreement tab runs TabChange and SaveChanges, which can prompt for
' and save the agreement; OK verifies and saves it as well. Saving a new agreement also creates a
' first schedule dated at its effective date. The methods share mSelectedRebateAgreement,
' mRebateSchedules, mRebateScheduleInfo and mscheduleId, and every service call exchanges XML
' strings through a Translator.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.[Shared].Security
Imports ServiceAgents = WIC.ServiceAgents

Public Class frmRebateAgreement

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Const ZipCodeLength As Integer = 9 'Zip code max length of 9 digits
    Private Const TelFaxLength As Integer = 10 'Telephone and Fax max length of 10 digits
    ''' <summary>
    ''' Replaces the Cancel caption in Display mode, where OK is hidden and Cancel only closes the
    ''' form.
    ''' </summary>
    Private Const CloseCaption As String = "Close" 'Constant for Close 
    ''' <summary>
    ''' These permission texts are substituted for the #MSG# placeholder of resource message 5001
    ''' when the current staff member lacks Admin access to the RebateSchedules feature.
    ''' </summary>
    Private Const SelectRebateProductPermission As String = "select rebate products." 'Constant for selecting rebate products permission 
    Private Const EditRebateItemPermission As String = "edit rebate item" 'Constant for editing rebate schedule permission 
    Private Const AddRebateSchedulePermission As String = "add rebate schedule." 'Constant for adding rebate schedule permission 
    ''' <summary>
    ''' Supplied by the caller; AgreementVerify scans it for other agreements of the same commodity
    ''' whose date range contains the new effective date.
    ''' </summary>
    Private mRebateAgreements As New RebateAgreements 'Initializing the mRebateAgreements variable as New RebateAgreements
    ''' <summary>
    ''' The agreement shown on the form; each save replaces it with a new object filled from the
    ''' service reply, so the SelectedRebateAgreement property then returns that object rather than
    ''' the one passed in.
    ''' </summary>
    Private mSelectedRebateAgreement As New RebateAgreement 'Initializing the mSelectedRebateAgreement variable as New RebateAgreement
    Private mRebateAgreementItems As New RebateAgreementItems 'Initializing the mRebateAgreementItems variable as New RebateAgreementItems
    Private mRebateAgreementItemRxs As New RebateAgreementItemRxs 'Initializing the mRebateAgreementItemRxs variable as New RebateAgreementItemRxs
    ''' <summary>
    ''' Must be set before the form loads; Initialize uses it to clear, fill or lock the controls,
    ''' and SaveChanges uses it to choose between its Add and Edit branches.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum 'Declaring the mFormMode variable as FormModeTypeEnum
    ''' <summary>
    ''' Every schedule of the agreement, fetched once in Initialize for Edit and Display and left
    ''' empty in Add mode; SetRebateItemsControlValues sorts it newest first by
    ''' AdjustmentEffectiveDate.
    ''' </summary>
    Private mRebateSchedules As New RebateSchedules 'Initializing the mRebateSchedules variable as New RebateSchedules
    Private mTranslator As New Translator 'Initializing the mTranslator variable as New Translator
    ''' <summary>
    ''' Index of the tab shown before the current tab change; SaveChanges moves back to it while
    ''' prompting, and the tab handler updates it after each change.
    ''' </summary>
    Private mSelectedIndex As Integer 'Declaring the mSelectedIndex variable as Integer
    ''' <summary>
    ''' Id of the schedule whose items are shown; it is found by matching the billed-as-of date text
    ''' against mRebateSchedules, or taken from the schedule created when a new agreement is first
    ''' saved.
    ''' </summary>
    Private mscheduleId As Integer 'Declaring the mscheduleId variable as Integer
    ''' <summary>
    ''' Items and distribution-item links of schedule mscheduleId; it is refetched after every
    ''' change and rendered by PopulateTreeView.
    ''' </summary>
    Private mRebateScheduleInfo As New RebateScheduleInfo 'Initializing the mRebateScheduleInfo variable as New RebateScheduleInfo
    ''' <summary>
    ''' Stays True until GetControlValues sees a new agreement; while it is False, a change in the
    ''' billed-as-of combo keeps mscheduleId instead of looking it up in mRebateSchedules, which is
    ''' empty for a new agreement.
    ''' </summary>
    Private mFlag As Boolean = True 'Initializing the mFlag variable as Boolean with value  True
    Private mUtils As Utilities 'Declaring the mUtils variable as Utilities
    Private mResourceManager As New ResourceManager 'Initializing the mResourceManager variable as New ResourceManager

    ''' <summary>
    ''' The caller sets these properties before showing the form; Initialize reads the agreement
    ''' list, the selected agreement and FormMode during Load.
    ''' </summary>
    Public Property RebateAgreements() As RebateAgreements
        Get
            Return mRebateAgreements
        End Get
        Set(ByVal Value As RebateAgreements)
            mRebateAgreements = Value
        End Set
    End Property
    Public Property SelectedRebateAgreement() As RebateAgreement
        Get
            Return mSelectedRebateAgreement
        End Get
        Set(ByVal Value As RebateAgreement)
            mSelectedRebateAgreement = Value
        End Set
    End Property
    Public Property RebateAgreementItems() As RebateAgreementItems
        Get
            Return mRebateAgreementItems
        End Get
        Set(ByVal Value As RebateAgreementItems)
            mRebateAgreementItems = Value
        End Set
    End Property
    Public Property RebateAgreementItemRxs() As RebateAgreementItemRxs
        Get
            Return mRebateAgreementItemRxs
        End Get
        Set(ByVal Value As RebateAgreementItemRxs)
            mRebateAgreementItemRxs = Value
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

    ' Intializes controls
    Private Sub Initialize()
        ' The state profile is read only to default the state combo in Add mode.
        Dim lTranslator As New Translator
        Dim lStateProfile As New WIC.Utilities.StateProfileDetail
        lTranslator.fromXML(ServiceAgents.ServiceInstance.SystemServices.GetStateProfile, lStateProfile)
        ' Both combos are bound before any value is assigned, because SelectedValue can only pick
        ' an item once DataSource and ValueMember are set.
        LoadCommodity()
        loadState()

        If mFormMode = FormModeTypeEnum.Add Then
            cboCommodity.SelectedValue = -1
            txtAgreementTitle.Text = String.Empty
            ' An empty date text counts as missing in AgreementVerify and GetControlValues, so a
            ' new agreement starts with no dates.
            uccEffectiveDate.Value = String.Empty
            uccThrough.Value = String.Empty

            txtBillingAddress.Text = String.Empty
            txtBillingAddress2.Text = String.Empty
            txtCity.Text = String.Empty
            cboState.SelectedValue = lStateProfile.StateCode
            umeZip.Text = String.Empty
            txtContactSalutation.Text = String.Empty
            txtFirstName.Text = String.Empty
            txtLastName.Text = String.Empty
            umeTelephone.Text = String.Empty
            umeFaxNumber.Text = String.Empty
            chkAllowMidTermRebateAdjustment.Checked = False
            btnSelectRebateProduct.Enabled = True
            btnEdit.Enabled = True
            btnAddRebateSchedule.Enabled = True
        Else
            mTranslator = New Translator
            ' Schedules must be loaded before SetRebateItemsControlValues builds the billed-as-of
            ' list from them, and SetControValues must run first because that method falls back to
            ' the effective date control when there are no schedules.
            mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateSchedules(mSelectedRebateAgreement.SupplierId, mSelectedRebateAgreement.AgreementId), mRebateSchedules)
            SetControValues()
            SetRebateItemsControlValues()
            If mFormMode = FormModeTypeEnum.Edit Then
                btnOK.Visible = True
                btnCancel.Visible = True
                ' This runs after PopulateTreeView may have enabled the button, so it wins: an
                ' agreement loaded without mid-term adjustment cannot get new schedules in Edit
                ' mode.
                If mSelectedRebateAgreement.IsAdjustment = False Then
                    btnAddRebateSchedule.Enabled = False
                End If
            ElseIf mFormMode = FormModeTypeEnum.Display Then
                ' The masked edits are set read-only separately from the general lock, and with OK
                ' hidden the Cancel button becomes the only way to close the form.
                GuiUtils.LockAllChildControls(Me)
                umeZip.ReadOnly = True
                umeTelephone.ReadOnly = True
                umeFaxNumber.ReadOnly = True
                btnOK.Visible = False
                btnCancel.Enabled = True
                btnCancel.Text = CloseCaption
                btnSelectRebateProduct.Enabled = False
                btnEdit.Enabled = False
                btnAddRebateSchedule.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Collects every failing check as a Rule and throws one FormVerificationException from the
    ''' Finally block, so callers stop before saving. An unexpected error is also turned into a
    ''' rule, so that exception is the only one that leaves; when nothing fails, the method returns
    ''' normally. In each message, {Control Label} is replaced by the control's Tag or label text,
    ''' and the Tag is also passed as the rule's last argument.
    ''' </summary>
    Private Sub AgreementVerify()
        Dim lRules As New Rules
        Dim lRxCount As Integer
        Dim lfilters As Filters
        Dim lrebSchFilters As Filters
        Dim i As Integer
        Try
            lRules.Clear()
            ClearHalo()
            If (cboCommodity.SelectedValue Is Nothing) Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10041).Replace("{Control Label}", lblCommodity.Text), "", CType(cboCommodity.Tag, String))
            End If
            If txtAgreementTitle.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(txtAgreementTitle.Tag)), "", CStr(txtAgreementTitle.Tag)))
            End If
            If (uccEffectiveDate.Value Is DBNull.Value OrElse uccEffectiveDate.Text.Trim.Length = 0) Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(uccEffectiveDate.Tag)), "", CStr(uccEffectiveDate.Tag)))
            End If
            If (uccThrough.Value Is DBNull.Value OrElse uccThrough.Text.Trim.Length = 0) Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(uccThrough.Tag)), "", CStr(uccThrough.Tag)))
            End If
            ' The order check needs both dates present; an effective date later than the through
            ' date adds a rule, while equal dates pass.
            If Not (uccEffectiveDate.Value Is DBNull.Value) And Not (uccThrough.Value Is DBNull.Value) Then
                If uccEffectiveDate.Text.Trim.Length > 0 AndAlso uccThrough.Text.Trim.Length > 0 Then
                    If (Not (uccEffectiveDate.Value <= uccThrough.Value)) Then
                        lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10418), "", CType(uccEffectiveDate.Tag, String)))
                    End If
                End If
            End If
            ' Another agreement, meaning a different AgreementId, for the same commodity conflicts
            ' when the new effective date falls inside its EffectiveDate to ExpirationDate range,
            ' inclusive at both ends. Only the first conflict is reported, and the through date is
            ' not compared.
            If Not (uccEffectiveDate.Value Is DBNull.Value) AndAlso uccEffectiveDate.Text.Trim.Length > 0 Then
                For lRxCount = 0 To mRebateAgreements.Count - 1
                    If Not (mRebateAgreements(lRxCount).AgreementId = mSelectedRebateAgreement.AgreementId) And cboCommodity.SelectedValue = mRebateAgreements(lRxCount).BaseFoodCategoryId And uccEffectiveDate.Value >= mRebateAgreements(lRxCount).EffectiveDate And uccEffectiveDate.Value <= mRebateAgreements(lRxCount).ExpirationDate Then
                        lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10417).Replace("{Control Label}", CStr(uccEffectiveDate.Tag)), "", CType(uccEffectiveDate.Tag, String)))
                        Exit For
                    End If
                Next
            End If
            'Code to check the overlapping effective and expiration dates while editing
            If Me.FormMode = FormModeTypeEnum.Edit AndAlso Not (uccThrough.Value Is DBNull.Value) Then
                lfilters = New Filters
                lfilters.Add(New Filter("AgreementId", OperatorType.Equal, mSelectedRebateAgreement.AgreementId), ComparerType.AndAlso)
                lfilters.Add(New Filter("ScheduleId", OperatorType.Equal, mscheduleId), ComparerType.AndAlso)
                lfilters.Add(New Filter("AdjustmentEffectiveDate", OperatorType.Equal, uccThrough.Value), ComparerType.AndAlso)
                If mRebateSchedules.Contains(lfilters) Then
                    lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10433), "", CType(uccEffectiveDate.Tag, String)))
                End If
            End If
            ' Each schedule of the current agreement and mscheduleId whose AdjustmentEffectiveDate
            ' lies before the effective date or after the through date adds its own rule, because
            ' the loop does not stop at the first one.
            If Me.FormMode = FormModeTypeEnum.Edit AndAlso Not (uccEffectiveDate.Value Is DBNull.Value) And Not (uccThrough.Value Is DBNull.Value) Then
                lrebSchFilters = New Filters
                For i = 0 To mRebateSchedules.Count - 1
                    If (mRebateSchedules(i).AgreementId.Equals(mSelectedRebateAgreement.AgreementId) And mRebateSchedules(i).ScheduleId.Equals(mscheduleId)) AndAlso (mRebateSchedules(i).AdjustmentEffectiveDate < uccEffectiveDate.Value Or mRebateSchedules(i).AdjustmentEffectiveDate > uccThrough.Value) Then
                        lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10434), "", CType(uccEffectiveDate.Tag, String)))
                    End If
                Next
            End If
            If txtBillingAddress.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(txtBillingAddress.Tag)), "", CStr(txtBillingAddress.Tag)))
            End If
            If txtCity.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(txtCity.Tag)), "", CStr(txtCity.Tag)))
            End If
            If (cboState.SelectedValue Is Nothing) Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10041).Replace("{Control Label}", lblState.Text), "", CType(cboState.Tag, String))
            End If
            ' An empty raw zip is reported as missing. For more than five raw digits, the part
            ' after the first five, with the dash removed, must have four characters. For a Text
            ' of 12345-67, the dashless text is 1234567 and Substring(5, 8 - 6) gives 67, whose
            ' length of 2 fails.
            If umeZip.GetText(MaskMode.Raw).Trim.Length = 0 Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", lblZIP.Text), "", CType(umeZip.Tag, String))
            ElseIf umeZip.GetText(MaskMode.Raw).Trim.Length > 5 Then
                If umeZip.Text.Replace("-", "").Substring(5, umeZip.Text.Length - 6).Length < 4 Then
                    lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10202).Replace("{control label}", lblZIP.Text), "", CType(umeZip.Tag, String))
                End If
            End If
            If txtFirstName.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(txtFirstName.Tag)), "", CStr(txtFirstName.Tag)))
            End If
            If txtLastName.Text.Trim = String.Empty Then
                lRules.Add(New Rule(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10032).Replace("{Control Label}", CStr(txtLastName.Tag)), "", CStr(txtLastName.Tag)))
            End If
            '5974-added condition
            If CType(umeTelephone.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length > 0, Boolean) _
             And CType(umeTelephone.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length < 10, Boolean) Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10202).Replace("{control label}", lblTelephone.Text), "", CType(umeTelephone.Tag, String))
            ElseIf CType(umeTelephone.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length = 0, Boolean) Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10024).Replace("{Control Label}", lblTelephone.Text), "", CType(umeTelephone.Tag, String))
            End If
            ' Fax uses the same partial-number check as telephone, but an empty fax is accepted.
            If CType(umeFaxNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length > 0, Boolean) _
            And CType(umeFaxNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length < 10, Boolean) Then
                lRules.Add(Rule.LevelTypeEnum.Entry, mResourceManager.GetString(10202).Replace("{control label}", lblFax.Text), "", CType(umeFaxNumber.Tag, String))
            End If
        Catch ex As Exception
            lRules.Add(Rule.LevelTypeEnum.Entry, ex.Message, "", "")
        Finally
            If lRules.Count > 0 Then
                Throw (New FormVerificationException(lRules))
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Copies the controls into mSelectedRebateAgreement; it must run before
    ''' PropertyValuesHaveChanged is read, since that flag reflects these assignments. An empty date
    ''' becomes Nothing, which is Date.MinValue, and contact names are trimmed but address lines are
    ''' not.
    ''' </summary>
    Private Sub GetControlValues()
        ' Commodity
        mSelectedRebateAgreement.BaseFoodCategoryId = CStr(cboCommodity.SelectedValue)

        ' Agreement Title
        mSelectedRebateAgreement.AgreementTitle = txtAgreementTitle.Text

        ' Effective Date      
        If Not (uccEffectiveDate.Value Is DBNull.Value) AndAlso uccEffectiveDate.Text.Trim.Length > 0 Then
            mSelectedRebateAgreement.EffectiveDate = CType(uccEffectiveDate.Value, Date)
        Else
            mSelectedRebateAgreement.EffectiveDate = Nothing
        End If

        ' Expiration Date
        If Not (uccThrough.Value Is DBNull.Value) AndAlso uccThrough.Text.Trim.Length > 0 Then
            mSelectedRebateAgreement.ExpirationDate = CType(uccThrough.Value, Date)
        Else
            mSelectedRebateAgreement.ExpirationDate = Nothing
        End If
        mSelectedRebateAgreement.BillToAddress1 = txtBillingAddress.Text
        mSelectedRebateAgreement.BillToAddress2 = txtBillingAddress2.Text
        mSelectedRebateAgreement.BillToCity = txtCity.Text
        mSelectedRebateAgreement.BillToStateCode = CStr(cboState.SelectedValue)
        mSelectedRebateAgreement.BillToZipCode = umeZip.GetText(MaskMode.Raw)
        mSelectedRebateAgreement.ContactSalutation = txtContactSalutation.Text.Trim
        mSelectedRebateAgreement.ContactFirstName = txtFirstName.Text.Trim
        mSelectedRebateAgreement.ContactLastName = txtLastName.Text.Trim
        mSelectedRebateAgreement.Telephone = umeTelephone.GetText(MaskMode.Raw)
        mSelectedRebateAgreement.FaxNumber = umeFaxNumber.GetText(MaskMode.Raw)
        mSelectedRebateAgreement.IsAdjustment = chkAllowMidTermRebateAdjustment.Checked
        ' For a new agreement, the effective date becomes the only billed-as-of entry: it is added
        ' if its short date text is not already listed, then selected. Selecting it can raise
        ' cboRebateBilledAsOf_SelectedIndexChanged, which, with mFlag now False, reloads schedule
        ' info for the unchanged mscheduleId.
        If mSelectedRebateAgreement.IsNew Then
            mFlag = False
            If Not (uccEffectiveDate.Value Is DBNull.Value) AndAlso uccEffectiveDate.Text.Trim.Length > 0 Then
                Dim d As Date = CType(uccEffectiveDate.Value, Date)
                Dim i As Integer = cboRebateBilledAsOf.Items.IndexOf(d.ToShortDateString)
                If i < 0 Then
                    i = cboRebateBilledAsOf.Items.Count
                    cboRebateBilledAsOf.Items.Insert(i, d.ToShortDateString)
                End If
                cboRebateBilledAsOf.SelectedIndex = i
                btnAddRebateSchedule.Enabled = False
            End If
        End If
    End Sub
    ' Loads the Commodity Combo
    Private Sub LoadCommodity()
        ' Categories come from the local reference cache, sorted by Description and bound with
        ' BaseFoodCategoryId as the value. With no rows, DataSource is cleared, SelectedValue
        ' stays Nothing and AgreementVerify reports the commodity as missing.
        Dim mLocalReferenceData As New LocalReferenceData
        Dim mBaseFoodCategories As New BaseFoodCategories
        mLocalReferenceData.GetData(LocalReferenceData.TableEnum.BaseFoodCategory, Mapping.BaseFoodCategoryMapping.GetMappings, mBaseFoodCategories, Nothing, False)
        mLocalReferenceData = Nothing
        mBaseFoodCategories.Sort("Description", SortDirection.Ascending)
        If mBaseFoodCategories.Count > 0 Then
            With cboCommodity
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = mBaseFoodCategories
                .DisplayMember = "Description"
                .ValueMember = "BaseFoodCategoryId"
                .SelectedIndex = -1
            End With
        Else
            cboCommodity.DataSource = Nothing
        End If
    End Sub
    ' Loads the State Combo
    Private Sub loadState()
        ' States are sorted and both shown and stored by ExternalID. A failure is reported but not
        ' rethrown, so the form still loads with an empty state combo.
        Try
            Dim lDictionaryListItems As New DictionaryListItems
            lDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.States, False, False)
            lDictionaryListItems.Sort("ExternalID", SortDirection.Ascending)
            With cboState
                .BindingContext = New BindingContext
                .DataSource = lDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
            End With
            cboState.SelectedIndex = -1
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    ' Loads form controls
    Private Sub SetControValues()
        ' Reverses GetControlValues. Dates equal to Nothing (Date.MinValue) are not written, so
        ' those controls stay blank.
        txtAgreementId.Text = CType(mSelectedRebateAgreement.AgreementId, String)
        If mSelectedRebateAgreement.BaseFoodCategoryId Is Nothing = False Then
            cboCommodity.SelectedValue = mSelectedRebateAgreement.BaseFoodCategoryId
            ' The commodity can no longer be changed once the service reports the agreement as in
            ' use.
            If ServiceAgents.ServiceInstance.FinancialServices.IsAgreementInUse(mSelectedRebateAgreement.AgreementId) Then
                cboCommodity.Enabled = False
            End If
        End If
        txtAgreementTitle.Text = mSelectedRebateAgreement.AgreementTitle
        If mSelectedRebateAgreement.EffectiveDate <> Nothing Then
            uccEffectiveDate.Value = mSelectedRebateAgreement.EffectiveDate
        End If
        If mSelectedRebateAgreement.ExpirationDate <> Nothing Then
            uccThrough.Value = mSelectedRebateAgreement.ExpirationDate
        End If
        txtBillingAddress.Text = mSelectedRebateAgreement.BillToAddress1
        txtBillingAddress2.Text = mSelectedRebateAgreement.BillToAddress2
        txtCity.Text = mSelectedRebateAgreement.BillToCity
        cboState.SelectedValue = mSelectedRebateAgreement.BillToStateCode
        umeZip.Text = mSelectedRebateAgreement.BillToZipCode
        txtContactSalutation.Text = mSelectedRebateAgreement.ContactSalutation
        txtFirstName.Text = mSelectedRebateAgreement.ContactFirstName
        txtLastName.Text = mSelectedRebateAgreement.ContactLastName
        umeTelephone.Text = mSelectedRebateAgreement.Telephone
        umeFaxNumber.Text = mSelectedRebateAgreement.FaxNumber
        chkAllowMidTermRebateAdjustment.Checked = mSelectedRebateAgreement.IsAdjustment

    End Sub

    ''' <summary>
    ''' Fills the billed-as-of combo from mRebateSchedules and loads the tree for its newest entry.
    ''' The change handler is detached so that Insert and SelectedIndex do not each trigger a
    ''' service fetch, and it is reattached at the end.
    ''' </summary>
    Private Sub SetRebateItemsControlValues()
        Dim mtime As Integer
        RemoveHandler cboRebateBilledAsOf.SelectedIndexChanged, AddressOf cboRebateBilledAsOf_SelectedIndexChanged
        Dim tnode As New TreeNode
        Dim arr(1) As Integer
        'Fix for UI-10787-Set the controls when there Rebate Schedules are 0 
        If mRebateSchedules.Count = 0 And (cboRebateBilledAsOf.Items.Count = 0) AndAlso (Not uccEffectiveDate.Value Is DBNull.Value) Then
            Dim d As Date = CType(uccEffectiveDate.Value, Date)
            cboRebateBilledAsOf.Items.Add(d.ToShortDateString)
            cboRebateBilledAsOf.SelectedIndex = 0
            btnAddRebateSchedule.Enabled = False
        Else 'Fix for UI-10787-Closing the Else Condition

            Dim mdate As New Date
            mdate = Date.MinValue
            mtime = 0
            ' Sorting newest first makes equal dates adjacent, so comparing with the previous date
            ' lists each date once. For dates A, A, B in that order, the entries are A then B;
            ' mdate starts at Date.MinValue so the first schedule is always listed.
            mRebateSchedules.Sort("AdjustmentEffectiveDate", SortDirection.Descending)
            Dim i As Integer
            For i = 0 To mRebateSchedules.Count - 1
                If Not mdate.Equals(mRebateSchedules(i).AdjustmentEffectiveDate) Then
                    cboRebateBilledAsOf.Items.Insert(mtime, mRebateSchedules(i).AdjustmentEffectiveDate.ToShortDateString)
                    mtime = mtime + 1
                End If
                mdate = mRebateSchedules(i).AdjustmentEffectiveDate
            Next
            'here in if condition flag is check for populating the mScheduleId  
            If cboRebateBilledAsOf.Items.Count > 0 Then
                cboRebateBilledAsOf.SelectedIndex = 0
                ' The loop has no exit, so when several schedules of this agreement share the
                ' selected date text, the last one in the sorted list sets mscheduleId.
                If mFlag = True Then
                    Dim mTime1 As Integer
                    For mTime1 = 0 To mRebateSchedules.Count - 1
                        If mRebateSchedules(mTime1).AdjustmentEffectiveDate.ToShortDateString.Equals(cboRebateBilledAsOf.SelectedItem) And mRebateSchedules(mTime1).AgreementId.Equals(mSelectedRebateAgreement.AgreementId) Then
                            mscheduleId = CInt(mRebateSchedules(mTime1).ScheduleId)
                        End If
                    Next
                End If
                mTranslator = New Translator
                mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateScheduleInfo(mscheduleId, mSelectedRebateAgreement.AgreementId, mSelectedRebateAgreement.SupplierId), mRebateScheduleInfo)
                PopulateTreeView()
            End If
        End If
        AddHandler cboRebateBilledAsOf.SelectedIndexChanged, AddressOf cboRebateBilledAsOf_SelectedIndexChanged
    End Sub
    ' Populates the tree view
    Private Sub PopulateTreeView()
        Dim tnode As TreeNode
        Dim lPrevpId As Integer = 0
        Dim lDictionaryListItems As New DictionaryListItems()
        Dim lUom As String = String.Empty
        ' Unit codes are matched against the ProductSizeUOM dictionary by ExternalID; an unmatched
        ' code leaves the unit text empty.
        lDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ProductSizeUOM, False, False)
        lDictionaryListItems.Sort("Description", SortDirection.Ascending)
        Dim lLocalReferenceData As New LocalReferenceData
        Dim mFoodDistributionItems As New FoodDistributionItems
        lLocalReferenceData.GetData(LocalReferenceData.TableEnum.FoodDistributionItem, Mapping.FoodDistributionItemMapping.GetMappings, mFoodDistributionItems, Nothing, False)
        lLocalReferenceData = Nothing
        tvRebateItems.Nodes.Clear()
        Dim j, K As Integer
        For j = 0 To mRebateScheduleInfo.RebateAgreementItems.Count - 1
            tnode = New TreeNode
            ' An item is skipped when its ProductId equals lPrevpId, the ProductId of the last
            ' link row processed under an earlier node. lPrevpId only changes inside the link
            ' loop, so a product with no links never causes a later item to be skipped.
            If Not lPrevpId.Equals(CType(mRebateScheduleInfo.RebateAgreementItems(j).ProductId, Integer)) Then
                Dim mFinMgr As New FinancialManager
                Dim lmRebMProduct As RebateManufacturerProduct
                Dim lRebateManufacturerProducts As New RebateManufacturerProducts
                mTranslator = New Translator
                ' Manufacturer products are fetched from the service for each item not skipped,
                ' filtered by the item's supplier and the agreement's commodity, and only the
                ' product whose id matches the item is turned into a node.
                mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateManufacturerProducts(mRebateScheduleInfo.RebateAgreementItems(j).SupplierId, mSelectedRebateAgreement.BaseFoodCategoryId), lRebateManufacturerProducts)
                For Each lmRebMProduct In lRebateManufacturerProducts
                    If lmRebMProduct.ProductId.Equals(mRebateScheduleInfo.RebateAgreementItems(j).ProductId) Then
                        lUom = String.Empty
                        For K = 0 To lDictionaryListItems.Count - 1
                            If lmRebMProduct.UOMCode.Equals(lDictionaryListItems(K).ExternalID) Then
                                lUom = lDictionaryListItems.Item(K).Description.ToUpper
                                Exit For
                            End If
                        Next
                        tnode = New TreeNode(lmRebMProduct.ProductDescription & "  " & lUom & "  @ " & mRebateScheduleInfo.RebateAgreementItems(j).RebatePerUnit.ToString)
                        tnode.Tag = lmRebMProduct
                        Dim tipx As Integer = tvRebateItems.Nodes.Add(tnode)

                        Dim lProductFilters As New Filters
                        Dim lRebateAgreementItemRxs As New RebateAgreementItemRxs
                        lProductFilters.Add(New Filter("ProductId", OperatorType.Equal, mRebateScheduleInfo.RebateAgreementItems(j).ProductId), ComparerType.AndAlso)
                        lRebateAgreementItemRxs = CType(mRebateScheduleInfo.RebateAgreementItemRxs.Search(lProductFilters), RebateAgreementItemRxs)
                        Dim tndrxn As TreeNode = Nothing
                        Dim tndrx As Integer
                        For tndrx = 0 To lRebateAgreementItemRxs.Count - 1
                            Dim m As Integer
                            tndrxn = Nothing
                            For m = 0 To mFoodDistributionItems.Count - 1
                                If mFoodDistributionItems(m).DistributionItemId.Equals(lRebateAgreementItemRxs(tndrx).DistributionItemId) Then
                                    tndrxn = New TreeNode(lRebateAgreementItemRxs(tndrx).DistributionItemId.ToString + " " + mFoodDistributionItems(m).Description.ToString)
                                    Exit For
                                End If
                            Next
                            ' A link whose DistributionItemId is not found in the cached food
                            ' distribution items gets no child node.
                            If Not tndrxn Is Nothing Then
                                tvRebateItems.Nodes(tipx).Nodes.Add(tndrxn)
                            End If
                            lPrevpId = CType(lRebateAgreementItemRxs(tndrx).ProductId, Integer)
                        Next
                    End If
                Next
            End If
        Next
        ' These button states replace any set earlier. In Initialize the Edit and Display settings
        ' run after this call, so they take precedence at load.
        If tvRebateItems.Nodes.Count = 0 Then
            btnEdit.Enabled = False
            btnAddRebateSchedule.Enabled = False
        Else
            tvRebateItems.SelectedNode = tvRebateItems.Nodes.Item(0)
            btnEdit.Enabled = True
            btnAddRebateSchedule.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Acts only when the tab being shown is not the agreement tab. Add mode always goes through
    ''' SaveChanges, while Edit mode first reads the controls and saves only when the agreement
    ''' reports changes.
    ''' </summary>
    Private Sub TabChange()
        If Not (tabRebateAgreement.SelectedTab Is tpAgreement) Then
            If mFormMode = FormModeTypeEnum.Add AndAlso Not tabRebateAgreement.SelectedTab Is tpAgreement Then
                SaveChanges()
            ElseIf mFormMode = FormModeTypeEnum.Edit Then
                GetControlValues()
                If mSelectedRebateAgreement.PropertyValuesHaveChanged Then
                    SaveChanges()
                End If
            End If
        End If
    End Sub

    ' Saves the changes 
    Private Function SaveChanges() As Boolean
        'variable declaration
        Dim lSelectedTabIndex As Integer
        Dim lDialogResult As Integer
        Dim xmlOut As String = String.Empty
        Dim mRebateSchedule As RebateSchedule
        Dim lxmlOut As String
        Dim flag As Boolean = False

        Try
            If mFormMode = FormModeTypeEnum.Edit Then
                If Not (tabRebateAgreement.SelectedTab Is tpAgreement) AndAlso (Not (tabRebateAgreement.SelectedTab.Name = "tpAgreement") And mSelectedRebateAgreement.PropertyValuesHaveChanged = True) Then
                    lSelectedTabIndex = tabRebateAgreement.SelectedIndex 'Store the current tab being displayed
                    ' Changing SelectedIndex here does not re-enter the tab handler, because that
                    ' handler detaches itself before calling TabChange.
                    tabRebateAgreement.SelectedIndex = mSelectedIndex 'Set the SelectedTab to the one being displayed
                    lDialogResult = MessageBox.Show(mResourceManager.GetString(10521), tabRebateAgreement.TabPages.Item(mSelectedIndex).Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) 'Display prompt whether to save changes for the current tab being displayed
                    If lDialogResult = DialogResult.Yes Then ' Save the changes 
                        AgreementVerify()
                        mTranslator = New Translator
                        mTranslator.toXML(mSelectedRebateAgreement, xmlOut)
                        mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreement(xmlOut), mSelectedRebateAgreement)
                        tabRebateAgreement.SelectedIndex = lSelectedTabIndex
                    Else
                        tabRebateAgreement.SelectedTab = tpAgreement
                    End If
                End If
            ElseIf mFormMode = FormModeTypeEnum.Add Then
                GetControlValues()
                If tabRebateAgreement.SelectedIndex <> mSelectedIndex And mSelectedRebateAgreement.PropertyValuesHaveChanged = True Then
                    lSelectedTabIndex = tabRebateAgreement.SelectedIndex 'Store the current tab being displayed
                    tabRebateAgreement.SelectedIndex = mSelectedIndex 'Set the SelectedTab to the one being displayed
                    lDialogResult = MessageBox.Show(mResourceManager.GetString(10521), tabRebateAgreement.TabPages.Item(mSelectedIndex).Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) 'Display prompt whether to save changes for the current tab being displayed
                    If lDialogResult = DialogResult.Yes Then ' Save the changes 
                        AgreementVerify()
                        tabRebateAgreement.SelectedIndex = lSelectedTabIndex
                        mSelectedIndex = tabRebateAgreement.SelectedIndex
                        If mSelectedRebateAgreement.IsNew Then
                            Dim xmlInAgr As String = String.Empty
                            mTranslator = New Translator
                            mTranslator.toXML(mSelectedRebateAgreement, xmlInAgr)
                            mSelectedRebateAgreement = New RebateAgreement
                            mTranslator = New Translator
                            mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreement(xmlInAgr), mSelectedRebateAgreement)
                            mTranslator = New Translator
                            ' The first schedule of a new agreement starts on the agreement's
                            ' effective date, and its id becomes mscheduleId so the item buttons
                            ' work on it.
                            mRebateSchedule = New RebateSchedule
                            lxmlOut = String.Empty
                            With mRebateSchedule
                                .SupplierId = mSelectedRebateAgreement.SupplierId
                                .AgreementId = mSelectedRebateAgreement.AgreementId
                                .AdjustmentEffectiveDate = mSelectedRebateAgreement.EffectiveDate
                            End With
                            mTranslator.toXML(mRebateSchedule, lxmlOut)
                            mTranslator = New Translator
                            mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSchedule(lxmlOut), mRebateSchedule)
                            mscheduleId = mRebateSchedule.ScheduleId
                            mRebateSchedule = Nothing
                        End If

                    Else
                        tabRebateAgreement.SelectedIndex = mSelectedIndex
                    End If
                End If
            End If
            ' Recorded so the next tab change knows which tab to return to while prompting.
            mSelectedIndex = tabRebateAgreement.SelectedIndex 'Save the currently selected tab index . Used for future tab change event
        Catch Ex As Exception
            Throw (Ex)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' A verification failure is reported by HandleException and DialogResult is left unset, so the
    ''' form stays open. Otherwise the agreement is saved when new or changed and replaced with the
    ''' service reply. For a newly created agreement, a first schedule dated at its effective date
    ''' is also saved, and the reply to that call is not read.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Cursor Should be Wait
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim newAgreement As Boolean = False
        Try

            AgreementVerify()

            GetControlValues()
            If mSelectedRebateAgreement.IsNew Or mSelectedRebateAgreement.PropertyValuesHaveChanged Then
                Dim xmlInAgreement As String = String.Empty
                If mSelectedRebateAgreement.IsNew() Then
                    newAgreement = True
                End If
                mTranslator = New Translator
                mTranslator.toXML(mSelectedRebateAgreement, xmlInAgreement)
                mSelectedRebateAgreement = New RebateAgreement
                mTranslator = New Translator
                mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreement(xmlInAgreement), mSelectedRebateAgreement)
                mTranslator = New Translator
                If newAgreement = True Then
                    Dim mRebateSchedule As New RebateSchedule
                    Dim xmlInRebSch As String = String.Empty
                    With mRebateSchedule
                        .SupplierId = mSelectedRebateAgreement.SupplierId
                        .AgreementId = mSelectedRebateAgreement.AgreementId
                        .AdjustmentEffectiveDate = mSelectedRebateAgreement.EffectiveDate
                    End With
                    mTranslator.toXML(mRebateSchedule, xmlInRebSch)
                    ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSchedule(xmlInRebSch)
                End If

            End If
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Cursor Should be Default 
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Closes the form by disposing it, without copying the controls back or saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Needs Admin access to RebateSchedules. The selection dialog works on mscheduleId, and on OK
    ''' the schedule info and tree are reloaded so newly chosen products appear.
    ''' </summary>
    Private Sub btnSelectRebateProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectRebateProduct.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.RebateSchedules) Then
                Dim frmdf As New frmSelectRebateProducts
                With frmdf
                    .SelectedAgreement = mSelectedRebateAgreement
                    .ScheduleId = mscheduleId
                End With
                If (frmdf.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    mRebateScheduleInfo = New RebateScheduleInfo
                    mTranslator = New Translator
                    mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateScheduleInfo(mscheduleId, mSelectedRebateAgreement.AgreementId, mSelectedRebateAgreement.SupplierId), mRebateScheduleInfo)
                    PopulateTreeView()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", SelectRebateProductPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only top-level product nodes carry a Tag, so a selected child node gets the message instead
    ''' of the edit dialog. Distribution items are read from the local cache filtered by the
    ''' agreement's commodity and passed to the dialog.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If Not tvRebateItems.SelectedNode Is Nothing Then  'Checks for valid node
                If Not tvRebateItems.SelectedNode.Tag Is Nothing Then
                    If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.RebateSchedules)) Then
                        Dim lLocalReferenceData As New LocalReferenceData 'Instantiation of Local reference
                        Dim mFoodDistributionItems As New FoodDistributionItems 'Instantiation of Food distribution items
                        Dim lFilters As New Filters 'Instantiate the filters

                        lFilters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, mSelectedRebateAgreement.BaseFoodCategoryId), ComparerType.AndAlso)

                        lLocalReferenceData.GetData(LocalReferenceData.TableEnum.FoodDistributionItem, Mapping.FoodDistributionItemMapping.GetMappings, mFoodDistributionItems, lFilters, False)
                        lLocalReferenceData = Nothing

                        Dim frmri As New frmRebateItem
                        Dim mRAgreementItem As New RebateAgreementItem
                        Dim mRebateAgreementItem As RebateAgreementItem
                        With frmri
                            mRAgreementItem.SupplierId = mSelectedRebateAgreement.SupplierId
                            mRAgreementItem.AgreementId = mSelectedRebateAgreement.AgreementId
                            mRAgreementItem.ScheduleId = mscheduleId
                            ' The default item takes RebatePerUnit from the first schedule item
                            ' matching both mscheduleId and the selected product.
                            For Each mRebateAgreementItem In mRebateScheduleInfo.RebateAgreementItems
                                If mRebateAgreementItem.ScheduleId.Equals(mscheduleId) And mRebateAgreementItem.ProductId.Equals(CType(tvRebateItems.SelectedNode.Tag, RebateManufacturerProduct).ProductId) Then
                                    mRAgreementItem.RebatePerUnit = mRebateAgreementItem.RebatePerUnit
                                    Exit For
                                End If
                            Next
                            'Retrieve values from RebateAgreementItem Object to dipslay for edit 
                            mTranslator = New Translator
                            Dim lCount As Integer
                            ' The item handed to the dialog is the first one for the selected
                            ' product; if the dialog still holds no item after this loop, the
                            ' default built above is passed instead.
                            For lCount = 0 To mRebateScheduleInfo.RebateAgreementItems.Count - 1
                                If mRebateScheduleInfo.RebateAgreementItems(lCount).ProductId = CType(tvRebateItems.SelectedNode.Tag, RebateManufacturerProduct).ProductId Then
                                    .SelectedRebateAgreementItem = mRebateScheduleInfo.RebateAgreementItems(lCount)
                                    Exit For
                                End If
                            Next
                            If .SelectedRebateAgreementItem Is Nothing Then
                                .SelectedRebateAgreementItem = mRAgreementItem
                            End If
                            .ScheduleId = mscheduleId
                            .AgreementId = mSelectedRebateAgreement.AgreementId
                            .FoodDistributionItems = mFoodDistributionItems
                            .SelectedManufacturerProduct = CType(tvRebateItems.SelectedNode.Tag, RebateManufacturerProduct)
                            .SelectedAgreementItems = mRebateScheduleInfo.RebateAgreementItems
                            lFilters = New Filters
                            'Creating the filters for RebateAGrreaeemnt
                            lFilters.Add(New Filter("ProductId", OperatorType.Equal, CType(tvRebateItems.SelectedNode.Tag, RebateManufacturerProduct).ProductId), ComparerType.AndAlso)
                            .RebateAgreementItemRxs = CType(mRebateScheduleInfo.RebateAgreementItemRxs.Search(lFilters), RebateAgreementItemRxs)
                        End With
                        If (frmri.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                            mRebateScheduleInfo = New RebateScheduleInfo
                            mTranslator = New Translator
                            mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateScheduleInfo(mscheduleId, mSelectedRebateAgreement.AgreementId, mSelectedRebateAgreement.SupplierId), mRebateScheduleInfo)
                            PopulateTreeView()
                        End If
                    Else 'permission check comes here
                        MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", EditRebateItemPermission), MsgBoxStyle.Exclamation, Me.Text)
                    End If
                Else
                    MsgBox(mResourceManager.GetString(10041).Replace("{Control Label}", EditRebateItemPermission), MsgBoxStyle.OkOnly, CType(tvRebateItems.Tag, String))
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dialog receives the shared schedule list, the agreement, the current schedule info, the
    ''' selected product and the ids of its linked distribution items. An empty link list gives a
    ''' zero-length array.
    ''' </summary>
    Private Sub btnAddRebateSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRebateSchedule.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.RebateSchedules) Then
                If Not tvRebateItems.SelectedNode.Tag Is Nothing Then
                    Dim frmARS As New frmAddRebateSchedule

                    Dim lRebateAgreementItemRxs As New RebateAgreementItemRxs
                    Dim lRebateManufacturerProduct As New RebateManufacturerProduct
                    lRebateManufacturerProduct = CType(tvRebateItems.SelectedNode.Tag, RebateManufacturerProduct)
                    frmARS.RebateSchedules = mRebateSchedules
                    frmARS.RebateAgreement = mSelectedRebateAgreement
                    frmARS.RebateScheduleInfo = mRebateScheduleInfo
                    frmARS.SelectedProductId = lRebateManufacturerProduct.ProductId
                    Dim lProductFilters As New Filters
                    lProductFilters.Add(New Filter("ProductId", OperatorType.Equal, lRebateManufacturerProduct.ProductId), ComparerType.AndAlso)
                    lRebateAgreementItemRxs = CType(mRebateScheduleInfo.RebateAgreementItemRxs.Search(lProductFilters), RebateAgreementItemRxs)
                    Dim dID(lRebateAgreementItemRxs.Count - 1) As Integer
                    Dim i As Integer = 0
                    Dim lRebAgIT As RebateAgreementItemRx
                    For Each lRebAgIT In lRebateAgreementItemRxs
                        dID(i) = CType(lRebAgIT.DistributionItemId, Integer)
                        i += 1
                    Next
                    frmARS.DistributionIds = dID
                    ' The new schedule's effective date is appended as the last entry and
                    ' selected. Selecting it raises cboRebateBilledAsOf_SelectedIndexChanged,
                    ' which looks that date text up in mRebateSchedules and reloads the tree.
                    If (frmARS.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                        Dim itmcount As Integer = cboRebateBilledAsOf.Items.Count
                        Dim d As Date = CType(frmARS.uccRebateEffectiveDate.Value, Date)
                        cboRebateBilledAsOf.Items.Insert(itmcount, d.ToShortDateString)
                        cboRebateBilledAsOf.SelectedIndex = itmcount
                    End If
                Else
                    MsgBox(mResourceManager.GetString(10041).Replace("{Control Label}", CType(tvRebateItems.Tag, String)), MsgBoxStyle.OkOnly, CType(tvRebateItems.Tag, String))
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", AddRebateSchedulePermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' With mFlag True and an item selected, mscheduleId becomes the last schedule whose short date
    ''' text equals the selected entry; agreement ids are not compared here. If nothing matches, the
    ''' previous id is kept. The schedule info and tree are reloaded in every case.
    ''' </summary>
    Private Sub cboRebateBilledAsOf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRebateBilledAsOf.SelectedIndexChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim lFilters As New Filters
            If mFlag = True Then
                If cboRebateBilledAsOf.SelectedIndex <> -1 Then
                    Dim mtime As Integer

                    For mtime = 0 To mRebateSchedules.Count - 1
                        If mRebateSchedules(mtime).AdjustmentEffectiveDate.ToShortDateString.Equals(cboRebateBilledAsOf.SelectedItem) Then
                            mscheduleId = mRebateSchedules(mtime).ScheduleId
                        End If
                    Next
                End If
            End If
            mRebateScheduleInfo = New RebateScheduleInfo
            mTranslator = New Translator
            mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.GetRebateScheduleInfo(mscheduleId, mSelectedRebateAgreement.AgreementId, mSelectedRebateAgreement.SupplierId), mRebateScheduleInfo)
            PopulateTreeView()
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The help file path is the application base directory joined with the path from
    ''' HelpIntegration. An error in Initialize is reported, and the form still opens with whatever
    ''' was filled in.
    ''' </summary>
    Private Sub frmRebateAgreement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
  HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinMgt, HelpIntegration.MainExecutableModeEnum.Normal)
        Try

            mResourceManager = New ResourceManager

            Initialize()

            'Save the currently selected tab index . Used for future tab change event.
            mSelectedIndex = 0
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub
    ' Validates the address
    Private Sub AddressValid(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress, txtFirstName.KeyPress, txtCity.KeyPress, txtBillingAddress2.KeyPress, txtBillingAddress.KeyPress, txtAgreementTitle.KeyPress
        ' Setting Handled discards any key that Utilities.IsAddressValid rejects; the same check
        ' covers the name and title boxes listed in the Handles clause.
        Try
            e.Handled = Not Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub
    ' Validates the name
    Private Sub txtContactSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactSalutation.KeyPress
        Try
            ' Salutation keys are filtered with IsNameValid instead of the address rule.
            e.Handled = Not Utilities.IsNameValid(AscW(e.KeyChar))
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    Private Sub tabRebateAgreement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabRebateAgreement.SelectedIndexChanged
        ' Detached so that tab changes made inside SaveChanges do not re-enter this handler; the
        ' Finally block reattaches it even when saving fails.
        RemoveHandler tabRebateAgreement.SelectedIndexChanged, AddressOf tabRebateAgreement_SelectedIndexChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            'Call Changetab in the tab change event
            TabChange()

            'This is to determine the selected tab being displayed . Used in the future tabchange event
            mSelectedIndex = tabRebateAgreement.SelectedIndex
            If tabRebateAgreement.SelectedTab Is tpAgreement Then
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Agreement_SCREEN.htm")
            ElseIf tabRebateAgreement.SelectedTab Is tpRebateItems Then
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Rebate_Items_SCREEN.htm")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler tabRebateAgreement.SelectedIndexChanged, AddressOf tabRebateAgreement_SelectedIndexChanged
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' When exactly five raw digits were entered, the Text is right-padded with zeros to ten
    ''' characters, so 12345 becomes 1234500000.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Try
            If umeZip.GetText(MaskMode.Raw).Length = 5 Then
                umeZip.Text = umeZip.Text.ToString.PadRight(10, "0"c)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
