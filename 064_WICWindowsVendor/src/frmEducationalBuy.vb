' Records, shows or edits one educational buy for a vendor as a modal dialog, either as a
' standalone vendor event or as a follow-up of a parent (mParentId not 0). On load the mode
' (IsAdd, IsViewOnly, IsEdit) decides which controls are editable and whether the existing
' EducationalBuy is fetched from VendorServices and deserialized by a Translator. On OK the
' benefit number is first looked up through two service calls that set mBenefitNumberExists and
' mCheckAlreadyUsed, and only then does Verify read those flags, so the lookup must come first.
' The buy is then serialized to XML and saved, and the service reply is deserialized back into
' mOccurence. CheckPreConditionsOK gates each mode on the staff member's access level for the
' educational buy feature.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.ApplicationSettingsManager
Imports WIC.FoodInstruments
Imports WIC.Security
Imports WIC.Vendor
Imports WIC.Windows.Common


Public Class frmEducationalBuy
    Inherits frmDialogBase

    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Created empty in Add mode and loaded from the service in Edit mode. In View mode it is
    ''' released once the controls are filled. btnOK_Click treats an EducationalBuyID of 0 as a new
    ''' record and anything else as an update.
    ''' </summary>
    Private mEducationalBuy As EducationalBuy
    Dim mResourceManager As WIC.Common.ResourceManager = Nothing
    ''' <summary>
    ''' Only read and written through IsCalledFromEventLogTab in this class.
    ''' </summary>
    Dim mIsCalledFromVendorEventLog As Boolean = False
    ''' <summary>
    ''' The three vendor fields are copied once by a constructor and shown on the labels in every
    ''' mode; in Add mode mVendorID also becomes the VendorId of a newly created VendorEvent.
    ''' </summary>
    Dim mVendorID As String
    Dim mStampNumber As String
    Dim mTradename As String
    ''' <summary>
    ''' Both flags are set by btnOK_Click just before Verify reads them. When the benefit number box
    ''' is empty they are left as they were, because Verify then reports the required-entry message
    ''' instead.
    ''' </summary>
    Dim mBenefitNumberExists As Boolean = False
    Dim mCheckAlreadyUsed As Boolean = False

    ''' <summary>
    ''' Parameterless constructor chained by both public constructors through Me.New().
    ''' </summary>
    Private Sub New()

        'Do not remove New Procedure
    End Sub

    ''' <summary>
    ''' Takes the vendor identity from VendorInfo.Vendor; the overload below takes the same three
    ''' values straight from a VendorListItem.
    ''' </summary>
    Public Sub New(ByVal VendorInfo As VendorInfo)
        Me.New()
        InitializeComponent()
        Me.mVendorID = VendorInfo.Vendor.VendorId
        Me.mStampNumber = VendorInfo.Vendor.StampNumber
        Me.mTradename = VendorInfo.Vendor.TradeName
    End Sub

    Public Sub New(ByVal VendorListItem As VendorListItem)
        Me.New()
        InitializeComponent()
        Me.mVendorID = VendorListItem.VendorId
        Me.mStampNumber = VendorListItem.StampNumber
        Me.mTradename = VendorListItem.TradeName
    End Sub

    Public Property IsCalledFromEventLogTab() As Boolean
        Get
            Return mIsCalledFromVendorEventLog
        End Get
        Set(ByVal Value As Boolean)
            mIsCalledFromVendorEventLog = Value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use and reused for the icon and the message strings afterwards.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get

            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If

            Return mResourceManager
        End Get
    End Property

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return WIC.[Shared].Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

    ''' <summary>
    ''' Gathers every failing rule into one Rules collection and throws a single
    ''' FormVerificationException, so the user sees all problems at once. The throw ends btnOK_Click
    ''' before any save and before DialogResult is set. Each field reports at most one message,
    ''' taken from the first branch that matches.
    ''' </summary>
    Private Sub Verify()
        Dim lobjRules As Rules = Nothing

        Try
            lobjRules = New Rules

            ' Concatenating with "" turns a Nothing value into an empty string, so a missing date
            ' is caught here rather than failing in the comparison below.
            If String.IsNullOrEmpty("" & uccBuyDate.Value) Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "An entry is required for the Date.", "", uccBuyDate.Tag)
            ElseIf uccBuyDate.Value > System.DateTime.Today Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "The Date entered must be less than or equal to today's date.", "", uccBuyDate.Tag)
            End If

            If String.IsNullOrEmpty("" & txtFoodInstrumentID.Text.Trim) Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "An entry is required for the Benefit Number.", "", txtFoodInstrumentID.Tag)
            ElseIf Not mBenefitNumberExists Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "The benefit number does not match a compliance buy food instrument.", "", txtFoodInstrumentID.Tag)
            ElseIf mCheckAlreadyUsed = True Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "The benefit number matches a compliance buy food instrument that has been used.", "", txtFoodInstrumentID.Tag)
            End If

            ' After the combo is bound SelectedIndex is -1, so this fails until the user picks a
            ' resource.
            If cboStaffID.SelectedIndex < 0 Then
                lobjRules.Add(Rule.LevelTypeEnum.Exception, "A selection is required for the Monitoring Resource.", "", cboStaffID.Tag)
            End If

            If lobjRules.Count > 0 Then
                Throw New FormVerificationException(lobjRules)
            End If
        Finally
            lobjRules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the monitoring resources for the educational buy feature as XML, fills a
    ''' MonitorResources collection and sorts it by ResourceName ascending. Binding uses userid as
    ''' the value, so SelectedValue yields the id later stored as StaffID. On a service or
    ''' translation error HandleException reports it and the combo stays unbound.
    ''' </summary>
    Private Sub LoadMonitoringResourcesForEducationalBuy()
        Dim lstrResponse As String
        Dim lcbcMonitoringResources As MonitorResources
        Dim lobjTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            lobjTranslator = New DRALENIA.BPDS.DataAccess.Translator
            lstrResponse = String.Empty

            lcbcMonitoringResources = New MonitorResources

            lstrResponse = ServiceAgents.ServiceInstance.VendorServices.GetMonitorResourcesByFeature(WIC.Security.FeatureTypeEnum.PrnEducationalBuy)
            lobjTranslator.fromXML(lstrResponse, lcbcMonitoringResources)

            lcbcMonitoringResources.Sort("ResourceName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            If Not lcbcMonitoringResources Is Nothing AndAlso lcbcMonitoringResources.Count > 0 Then
                With cboStaffID
                    ' A fresh BindingContext gives this combo its own currency manager, so its
                    ' position is not shared with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = lcbcMonitoringResources
                    .ValueMember = "userid"
                    .DisplayMember = "ResourceName"
                    ' No row is preselected after binding, so the user must choose and Verify can
                    ' detect an empty choice.
                    cboStaffID.SelectedIndex = -1
                End With
            Else
                cboStaffID.SelectedIndex = -1
                cboStaffID.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds "First Middle Last" from the user profile, separated by single spaces. For example
    ''' "Ann", "B", "Cole" gives "Ann B Cole", and an empty middle initial leaves two spaces. The
    ''' result is an empty string when FullName is empty or when the call fails, because errors are
    ''' passed to HandleException instead of being thrown.
    ''' </summary>
    Private Function LoadUserProfiles(ByVal UserID As String) As String
        Dim lstrResponse As String
        Dim lobjUserProfile As New WIC.Security.UserProfile
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lstrUserProfile As String = String.Empty

        Try
            Try
                lstrResponse = ServiceAgents.ServiceInstance.SecurityServices.GetUserProfile(UserID)
                lobjTranslator.fromXML(lstrResponse, lobjUserProfile)

                If lobjUserProfile.FullName.ToString <> String.Empty Then
                    lstrUserProfile = lobjUserProfile.FirstName & " " & lobjUserProfile.MiddleInitial & " " & lobjUserProfile.LastName
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            Return lstrUserProfile
        Finally
            lobjUserProfile = Nothing
        End Try

    End Function

    Private Sub frmEducationalBuy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lobjVendorEducationalBuy As VendorEvent
        Dim lstrResponse As String
        Dim lstrWindowsLoginID As String

        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' Points F1 help for this form at a topic id inside the help file, which sits one folder
        ' above the application base directory.
        HelpProvider1.SetHelpKeyword(Me, "31900")

        Me.Icon = ResourceManager.GetIcon(4165)

        Try
            If IsAdd Then

                ' An occurrence that was already supplied is kept; only when none exists is a new
                ' educational buy VendorEvent dated today built for this vendor.
                If mOccurence Is Nothing Then
                    lobjVendorEducationalBuy = New VendorEvent
                    lobjVendorEducationalBuy.StartDate = Today()
                    lobjVendorEducationalBuy.VendorId = mVendorID
                    lobjVendorEducationalBuy.Type = OccurenceTypeEnum.VendorEducationalBuy
                    lobjVendorEducationalBuy.Description = "Educational Buy"
                    Me.Occurence = lobjVendorEducationalBuy
                End If

                lstrWindowsLoginID = Threading.Thread.CurrentPrincipal.Identity.Name
                lblVendorText.Text = mTradename
                lblVendorIDText.Text = mVendorID
                lblStampNumberText.Text = mStampNumber
                LoadMonitoringResourcesForEducationalBuy()

                cboStaffID.Enabled = True
                uccBuyDate.ReadOnly = False
                txtNotes.Enabled = True
                uccBuyDate.Enabled = True
                txtNotes.ReadOnly = False
                txtFoodInstrumentID.Enabled = True
                txtCashier.Enabled = True

                ' Defaults to today, which already passes Verify's no-future-date rule.
                uccBuyDate.Value = Date.Today

                btnCancel.Text = "Cancel"
                btnOK.Visible = True

                mEducationalBuy = New EducationalBuy

            ElseIf IsViewOnly Then
                Dim lobjEducationalBuyTranslator As New DRALENIA.BPDS.DataAccess.Translator
                mEducationalBuy = New EducationalBuy

                ' Both View and Edit load the stored buy by the occurrence id and deserialize the
                ' XML reply into a new EducationalBuy.
                lstrResponse = ServiceAgents.ServiceInstance.VendorServices().GetEducationalBuy(mOccurence.OccurenceID)
                lobjEducationalBuyTranslator.fromXML(lstrResponse, mEducationalBuy)


                ' If the stored value is not a valid date, the picker keeps whatever value it
                ' already had.
                If IsDate(mEducationalBuy.EducationalBuyDate) Then
                    uccBuyDate.Value = mEducationalBuy.EducationalBuyDate
                End If

                ' Every line ending becomes CRLF: CRLF and LF are first folded to CR, then each CR
                ' is expanded. For example "a", LF, "b", CRLF, "c" ends up with CRLF after both
                ' "a" and "b", which the multiline text box needs to show the breaks.
                txtNotes.Text = Replace(Replace(Replace(mEducationalBuy.NoteText, vbCrLf, vbCr), vbLf, vbCr), vbCr, vbCrLf)
                lblStampNumberText.Text = mStampNumber
                lblVendorText.Text = mTradename
                lblVendorIDText.Text = mVendorID

                LoadMonitoringResourcesForEducationalBuy()
                ' The combo has to be bound by the call above before SelectedValue can match the
                ' stored StaffID.
                cboStaffID.SelectedValue = mEducationalBuy.StaffID
                cboStaffID.Enabled = False

                uccBuyDate.ReadOnly = True
                txtNotes.ReadOnly = True
                uccBuyDate.Enabled = False
                txtFoodInstrumentID.Enabled = False
                txtFoodInstrumentID.Text = mEducationalBuy.FoodInstrumentID
                txtCashier.Text = mEducationalBuy.Cashier
                txtCashier.Enabled = False

                ' View mode leaves only the Close button, with focus and the first tab stop on it.
                btnOK.Visible = False
                btnCancel.Text = "Close"
                btnCancel.Focus()
                btnCancel.TabIndex = 0

                lobjEducationalBuyTranslator = Nothing
                mEducationalBuy = Nothing
            ElseIf IsEdit Then
                Dim lEducationalBuyTranslator As New DRALENIA.BPDS.DataAccess.Translator
                mEducationalBuy = New EducationalBuy

                lstrResponse = ServiceAgents.ServiceInstance.VendorServices().GetEducationalBuy(mOccurence.OccurenceID)
                lEducationalBuyTranslator.fromXML(lstrResponse, mEducationalBuy)


                If IsDate(mEducationalBuy.EducationalBuyDate) Then
                    uccBuyDate.Value = mEducationalBuy.EducationalBuyDate
                End If

                txtNotes.Text = Replace(Replace(Replace(mEducationalBuy.NoteText, vbCrLf, vbCr), vbLf, vbCr), vbCr, vbCrLf)
                lblStampNumberText.Text = mStampNumber
                lblVendorText.Text = mTradename
                lblVendorIDText.Text = mVendorID

                LoadMonitoringResourcesForEducationalBuy()

                cboStaffID.Enabled = True

                uccBuyDate.ReadOnly = False
                txtNotes.ReadOnly = False
                uccBuyDate.Enabled = True
                txtNotes.Enabled = True
                txtFoodInstrumentID.Enabled = True
                txtCashier.Enabled = True
                txtFoodInstrumentID.Text = mEducationalBuy.FoodInstrumentID
                txtCashier.Text = mEducationalBuy.Cashier

                btnOK.Visible = True
                btnCancel.Text = "Cancel"

                lEducationalBuyTranslator = Nothing
            End If
        Catch ex As Exception
            ' Any service or translation failure during load is reported here, and the Finally
            ' restores the cursor either way.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the typed benefit number, runs Verify, copies the controls into mEducationalBuy and
    ''' saves it as an event or a follow-up. DialogResult is set to OK only when every step
    ''' succeeds; any exception goes to HandleException and leaves the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strEducationalBuy As String = String.Empty
        Dim lstrResponse As String = String.Empty
        Dim lintStampNumber As Integer
        Dim lstrComplianceBuyInfo As String = String.Empty
        Dim lstrFoodInstrumentComplianceFulfilled As String = String.Empty
        Dim lstrFoodInstrumentSerialNumber As String = String.Empty
        Dim strNewFICost As String
        Dim lstrReturnedComplianceBuyChecks As String
        Dim lobjReturnedComplianceBuyCheck As New WIC.Vendor.ReturnedComplianceBuyCheck
        Dim lcolReturnedComplianceBuyChecks As New WIC.Vendor.ReturnedComplianceBuyChecks
        Dim lstrVendorServiceResponse As String
        Dim lstrVendorFollowup As String

        Me.Cursor = Cursors.WaitCursor
        Try

            If Not String.IsNullOrEmpty("" & txtFoodInstrumentID.Text.Trim) Then
                ' Val reads the leading digits as a number, for example "12345" gives 12345. The
                ' KeyPress handler keeps typed input to digits only.
                lintStampNumber = Val(txtFoodInstrumentID.Text.Trim)
                lstrResponse = String.Empty
                Dim lobjComplianceBuyFI As New WIC.FoodInstruments.ComplianceBuyFI
                lstrComplianceBuyInfo = ServiceAgents.ServiceInstance.VendorServices.GetComplainceBuyFI(lintStampNumber)
                ' An empty reply means no compliance buy food instrument has this number.
                If lstrComplianceBuyInfo <> "" Then

                    mBenefitNumberExists = True

                    ' The reply is read as "serial,flag": for example "12345,Y" gives the serial
                    ' "12345" and the flag "Y". A reply without a comma makes the second Substring
                    ' throw, which lands in the Catch below, and nothing is saved.
                    lstrFoodInstrumentComplianceFulfilled = lstrComplianceBuyInfo.Substring(lstrComplianceBuyInfo.IndexOf(",") + 1)
                    lstrFoodInstrumentSerialNumber = lstrComplianceBuyInfo.Substring(0, lstrComplianceBuyInfo.IndexOf(","))

                    ' A "Y" flag counts as already used. The one exception is an existing buy (ID
                    ' not 0) whose stored benefit number equals the typed one, so an edited buy
                    ' does not block its own instrument. For example, editing a buy that holds
                    ' "12345" while the box still shows "12345" leaves the flag False.
                    If lstrFoodInstrumentComplianceFulfilled.ToUpper = "Y" _
                       AndAlso Not (mEducationalBuy.EducationalBuyID <> 0 _
                       AndAlso txtFoodInstrumentID.Text.Trim = ("" & mEducationalBuy.FoodInstrumentID).Trim) Then
                        mCheckAlreadyUsed = True
                    Else
                        mCheckAlreadyUsed = False
                    End If
                Else
                    mBenefitNumberExists = False
                End If

                ' Verify if the compliance buy info has been used.
                lstrReturnedComplianceBuyChecks = ServiceAgents.ServiceInstance.VendorServices().GetReturnedComplianceBuyChecksBySerialNo(CInt(txtFoodInstrumentID.Text.Trim))
                If lstrReturnedComplianceBuyChecks <> "" Then
                    lobjTranslator.fromXML(lstrReturnedComplianceBuyChecks, lcolReturnedComplianceBuyChecks)
                End If
                If Not lcolReturnedComplianceBuyChecks Is Nothing AndAlso lcolReturnedComplianceBuyChecks.Count > 0 Then
                    'compliance buy info exists
                    mBenefitNumberExists = True
                    mCheckAlreadyUsed = True
                End If
            End If

            ' Must run after both lookups, because it reads the flags they set.
            Verify()

            If mEducationalBuy.EducationalBuyID = 0 Then
                mEducationalBuy.EducationalBuyDate = uccBuyDate.Value
                mEducationalBuy.NoteText = txtNotes.Text
                mEducationalBuy.StaffID = cboStaffID.SelectedValue
                mEducationalBuy.Cashier = txtCashier.Text
                mEducationalBuy.FoodInstrumentID = txtFoodInstrumentID.Text

                ' A parent id of 0 saves a standalone event. Otherwise the buy is saved as a
                ' follow-up of that parent, and mParentIsAnEvent is passed through to say what
                ' kind of parent it is.
                If (mParentId = 0) Then
                    mEducationalBuy.VendorId = mOccurence.VendorId
                    lobjTranslator.toXML(mEducationalBuy, strEducationalBuy)

                    ' Save the new Educational Buy
                    lstrVendorServiceResponse = CStr(ServiceAgents.ServiceInstance.VendorServices.SaveEducationalBuyEvent(mOccurence.StartDate, mOccurence.Description, strEducationalBuy))
                    ' The saved occurrence returned by the service replaces mOccurence, so the
                    ' caller sees the stored values.
                    lobjTranslator.fromXML(lstrVendorServiceResponse, mOccurence)
                Else
                    '  Save the new Educational Buy Follow up
                    mEducationalBuy.VendorId = mOccurence.VendorId

                    lobjTranslator.toXML(mEducationalBuy, strEducationalBuy)

                    lstrVendorFollowup = ServiceAgents.ServiceInstance.VendorServices.SaveEducationalBuyFollowup(mOccurence.StartDate, mParentId, mParentIsAnEvent, strEducationalBuy)

                    If Not mOccurence Is Nothing Then
                        lobjTranslator.fromXML(lstrVendorFollowup, mOccurence)
                    End If
                End If

                ' Only when the lookup found the instrument, the new buy marks it fulfilled with
                ' "Y", so later lookups report it as used. The update path below makes no such
                ' call.
                If lstrComplianceBuyInfo <> "" Then
                    strNewFICost = String.Empty
                    ServiceAgents.ServiceInstance.VendorServices.SaveComplianceBuyFI(lstrFoodInstrumentSerialNumber, "Y")
                End If
            Else
                mEducationalBuy.EducationalBuyDate = uccBuyDate.Value
                mEducationalBuy.NoteText = txtNotes.Text
                mEducationalBuy.StaffID = cboStaffID.SelectedValue
                mEducationalBuy.Cashier = txtCashier.Text
                mEducationalBuy.FoodInstrumentID = txtFoodInstrumentID.Text

                If (mParentId = 0) Then
                    ' Update the existing Educational Buy
                    lobjTranslator.toXML(mEducationalBuy, strEducationalBuy)
                    lstrVendorServiceResponse = CStr(ServiceAgents.ServiceInstance.VendorServices.SaveEducationalBuyEvent(mOccurence.StartDate, mOccurence.Description, strEducationalBuy))
                    lobjTranslator.fromXML(lstrVendorServiceResponse, mOccurence)
                Else
                    ' Update the existing Educational Buy Follow up
                    lobjTranslator.toXML(mEducationalBuy, strEducationalBuy)

                    lstrVendorFollowup = ServiceAgents.ServiceInstance.VendorServices.SaveEducationalBuyFollowup(mOccurence.StartDate, mParentId, mParentIsAnEvent, strEducationalBuy)
                    lobjTranslator.fromXML(lstrVendorFollowup, mOccurence)
                End If
            End If

            ' reset dialogresult
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch oEx As Exception
            HandleException(oEx, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace; any other character is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtFoodInstrumentID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFoodInstrumentID.KeyPress

        Dim lstrCheck As String = "0123456789"

        If (lstrCheck.IndexOf(e.KeyChar) = -1 _
           And (Not e.KeyChar = ChrW(Keys.Back))) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Each mode needs its own access level on the educational buy feature: Add needs WriteAccess,
    ''' Edit needs UpdateAccess and View needs ReadAccess. When it is missing, a business exception
    ''' is raised with resource string 5109 formatted with the verb and the kind of record, an event
    ''' or a follow-up depending on mParentId, and False is returned.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean

        Select Case Mode
            Case FormModeTypeEnum.Add
                If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.WriteAccess, WIC.Security.FeatureTypeEnum.PrnEducationalBuy) = False Then
                    If mParentId = 0 Then
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "add", "Educational Buy events"), "", "")
                    Else
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "add", "Educational Buy follow-up activities"), "", "")
                    End If
                    Return False
                End If
            Case FormModeTypeEnum.Edit
                If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UpdateAccess, WIC.Security.FeatureTypeEnum.PrnEducationalBuy) = False Then
                    If mParentId = 0 Then
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "edit", "Educational Buy events"), "", "")
                    Else
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "edit", "Educational Buy follow-up activities"), "", "")
                    End If
                    Return False
                End If
            Case FormModeTypeEnum.View
                If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadAccess, WIC.Security.FeatureTypeEnum.PrnEducationalBuy) = False Then
                    If mParentId = 0 Then
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "view", "Educational Buy events"), "", "")
                    Else
                        RaiseBusinessException(Rule.LevelTypeEnum.Exception, String.Format(ResourceManager.GetString(5109), "view", "Educational Buy follow-up activities"), "", "")
                    End If
                    Return False
                End If
        End Select

        ' A permitted user passes, and so does any mode other than the three checked above.
        Return True

    End Function

End Class
