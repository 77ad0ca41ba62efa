' Runs a dialog for adding or editing one nutrition education contact of a participant, for the
' individual ("1") or group ("2") contact method. On load, the form fills the contact-type combo,
' and each type change reloads the topic list for that method, type and WIC status. It then
' preselects required topics and, when editing, the topics already recorded. OK copies the
' controls into a new EducationContact and runs full verification, which throws
' FormVerificationException if any rule breaks. It then saves through the participant service
' agent, updates cert history and reloads the participant's contacts. The caller must set
' Participant, ContactMethod and, for edits, SelectedContact before the form loads.
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache

Public Class frmEducationContact

    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mMode As ModeEnum = ModeEnum.etAdd
    Private mParticipant As WIC.Participant.Participant
    Private mEducationTopics As EducationTopics
    ''' <summary>
    ''' Holds "1" or "2" (IndividualContactMethod or GroupContactMethod); it picks the title, icon,
    ''' topic filter and stored MethodCode.
    ''' </summary>
    Private mContactMethod As String
    ''' <summary>
    ''' Nothing means the form adds a new contact; a value means it edits that contact.
    ''' </summary>
    Private mSelectedContact As EducationContact
    Private mEducationContacts As New EducationContacts
    ''' <summary>
    ''' Working contact used by SaveEducationContact and Verify. SelectDiscussedTopics also borrows
    ''' it and resets it to Nothing.
    ''' </summary>
    Private mEducationContact As EducationContact
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtilities As WIC.Common.Utilities
    ''' <summary>
    ''' True only while uccContactDate_Validating runs, so Verify does just the light date checks
    ''' instead of the full business-object checks.
    ''' </summary>
    Private mFlag As Boolean
    Private mDefaultEducationType As EducationTypeEnum
    Private mIsViewOnly As Boolean
    ''' <summary>
    ''' Contact date as first loaded. Save writes it into the original keys so an edited contact can
    ''' be found even if its date changed; for an add it stays the default Date.
    ''' </summary>
    Private mOriginalDate As Date
    Private mInvokedByCGS As Boolean
    Private Const IndividualContactMethod As String = "1"
    Private Const GroupContactMethod As String = "2"

    '
    ' Add/Edit Individual Education Contact Screen titles
    '
    Private Const AddIndividualContact As String = "Add Individual Nutrition Education Contact"
    Private Const EditIndividualContact As String = "Edit Individual Nutrition Education Contact"
    Private Const AddGroupContact As String = "Add Group Education Contact"
    Private Const EditGroupContact As String = "Edit Group Education Contact"

    Private Const SecondaryContact = "Secondary contact (at benefit pick-up)"
    Private Const PrimaryContact = "Primary Contact (at Cert., Re-cert.)"

    Private Const EnterKey As String = "13"

   
#Region " Enums "

    ''' <summary>
    ''' Mode is exposed to callers, but Verify only reads it to run the ordering checks in etAdd.
    ''' </summary>
    Enum ModeEnum
        etAdd
        etEdit
    End Enum

    ''' <summary>
    ''' Only two distinct values exist: the named aliases map Certification to 1 and MidCert,
    ''' MaterialsForWIC and Nutrition to 2. CStr of a value gives "1" or "2", which is matched
    ''' against the combo's ExternalID.
    ''' </summary>
    Public Enum EducationTypeEnum
        Primary = 1
        Secondary = 2
        Certification = Primary
        MidCert = Secondary
        MaterialsForWIC = Secondary
        Nutrition = Secondary
    End Enum

#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' New forms default to type Secondary (2) unless the caller sets DefaultEducationType before
    ''' Load.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mDefaultEducationType = EducationTypeEnum.Secondary
    End Sub

#End Region

#Region " Public Properties "

    Public Property Participant() As [WIC].Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As [WIC].Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting a non-Nothing contact also captures its date in mOriginalDate for the key copy
    ''' during save.
    ''' </summary>
    Public Property SelectedContact() As WIC.Participant.EducationContact
        Get
            Return mSelectedContact
        End Get
        Set(ByVal Value As WIC.Participant.EducationContact)
            mSelectedContact = Value
            If Not mSelectedContact Is Nothing Then
                mOriginalDate = mSelectedContact.ContactDate
            End If
        End Set
    End Property

    Public Property EducationTopics() As WIC.Participant.EducationTopics
        Get
            Return mEducationTopics
        End Get
        Set(ByVal Value As WIC.Participant.EducationTopics)
            mEducationTopics = Value
        End Set
    End Property

    Public Property ContactMethod() As String
        Get
            Return mContactMethod
        End Get
        Set(ByVal Value As String)
            mContactMethod = Value
        End Set
    End Property

    Public Property Mode() As ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As ModeEnum)
            mMode = Value
        End Set
    End Property

    Public Property DefaultEducationType() As EducationTypeEnum
        Get
            Return mDefaultEducationType
        End Get
        Set(ByVal value As EducationTypeEnum)
            mDefaultEducationType = value
        End Set
    End Property


    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property

    Public Property InvokedByCGS() As Boolean
        Get
            Return mInvokedByCGS
        End Get
        Set(ByVal Value As Boolean)
            mInvokedByCGS = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Rebuilds mEducationTopics for the current method and combo type. It starts from the full
    ''' locally cached topic table. Type "1" filters it by method, type, active and the member's WIC
    ''' status. Type "2" instead asks the service agent for secondary topics and keeps only the
    ''' active ones. For any other type value, the unfiltered cached list stays in place.
    ''' </summary>
    Private Sub LoadEducationTopics()
        Try
            mEducationTopics = New EducationTopics

            Dim localData As New LocalReferenceData
            localData.GetData(LocalReferenceData.TableEnum.EducationTopic, Mapping.EducationTopicMapping.GetMappings, mEducationTopics, Nothing, False)
            localData = Nothing

            '
            ' Filter Education Topics
            '
            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("MethodCode", OperatorType.Equal, mContactMethod), ComparerType.Last)
            searchFilters.Add(New Filter("TypeCode", OperatorType.Equal, cboType.SelectedValue), ComparerType.Last)
            searchFilters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.Last)
            ' The combo value is compared as a string, so this matches ExternalID "1" (Primary).
            If cboType.SelectedValue = CStr(1) Then 'Topics for Primary Education Contact
                searchFilters.Add(New Filter("WicStatus", OperatorType.Equal, mParticipant.Member.WicStatusCode), ComparerType.Last)

                mEducationTopics = mEducationTopics.Search(searchFilters)
                mEducationTopics.Sort("Description", SortDirection.Ascending)


            ElseIf cboType.SelectedValue = CStr(2) Then 'Topics for Secondary Education Contact

                mEducationTopics = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetSecondaryEducationTopics(mContactMethod, cboType.SelectedValue, mParticipant.Member.WicStatusCode, True)

                Dim newFilters As New Filters
                newFilters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.Last)

                mEducationTopics = mEducationTopics.Search(newFilters)
                mEducationTopics.Sort("Description", SortDirection.Ascending)

            End If

            searchFilters = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Binds the topic list to the freshly loaded topics. Index -1 starts with no selection, so
    ''' later steps decide what is selected.
    ''' </summary>
    Private Sub FillTopicList()
        Try
            With lstTopicDiscussed
                .DataSource = mEducationTopics
                .ValueMember = "TopicCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only while the Topics option is checked: each topic flagged IsInitiallySelected is assigned
    ''' to the list's SelectedValue in turn, scanning from the last topic to the first.
    ''' </summary>
    Private Sub SelectRequiredTopics()
        Try
            If rdoTopics.Checked Then
                Dim i As Integer
                For i = mEducationTopics.Count - 1 To 0 Step -1
                    If mEducationTopics(i).IsInitiallySelected Then
                        Dim IsMatch As Boolean

                        lstTopicDiscussed.SelectedValue = mEducationTopics(i).TopicCode
                        IsMatch = True

                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The SelectedIndexChanged handler is detached while the data source is bound, so binding does
    ''' not trigger a topic reload before the form has set a type. It is reattached afterwards.
    ''' </summary>
    Private Sub LoadType()
        Try
            RemoveHandler cboType.SelectedIndexChanged, AddressOf cboType_SelectedIndexChanged
            Dim typeItems As New DictionaryListItems
            typeItems = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.NutritionEducationContactType, False, False)

            With cboType
                .DataSource = typeItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            typeItems = Nothing
            AddHandler cboType.SelectedIndexChanged, AddressOf cboType_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Selects the stored topics of the contact being edited. It does so only when the participant
    ''' has contacts and the combo's type equals that contact's TypeCode; otherwise the list keeps
    ''' only the required-topic selection.
    ''' </summary>
    Private Sub SelectDiscussedTopics()
        Try
            If Not (Me.Participant.EducationContacts Is Nothing) AndAlso Me.Participant.EducationContacts.Count > 0 Then

                mEducationContact = New EducationContact
                Dim discussedTopics As New EducationContactItems
                Dim discussedTopic As New EducationContactItem

                mEducationContact = mSelectedContact
                discussedTopics = mEducationContact.EducationContactItems
                If cboType.SelectedValue = mEducationContact.TypeCode Then
                    For Each discussedTopic In discussedTopics
                        lstTopicDiscussed.SelectedValue = discussedTopic.TopicCode
                    Next
                End If
                mEducationContact = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects broken rules into mBrokenRules and throws FormVerificationException from the
    ''' Finally block if there are any. Exceptions raised during the checks are turned into rules
    ''' with their message, so callers see a single exception type. With mFlag set, only the
    ''' required and not-in-the-future date checks run.
    ''' </summary>
    Private Sub Verify()
        Dim objRes As WIC.Common.ResourceManager
        Try
            objRes = New WIC.Common.ResourceManager()
            mBrokenRules.Clear()
            ClearHalo()

            If Not (mFlag) Then
                ' Business-object rules of the contact and of each of its items are merged into
                ' the form's rule list.
                mEducationContact.Verify()

                If mEducationContact.BrokenRules.Count > 0 Then
                    Dim r As New DRALENIA.BPDS.Rule
                    For Each r In mEducationContact.BrokenRules
                        mBrokenRules.Add(r)
                    Next
                End If

                If mEducationContact.EducationContactItems.Count > 0 Then
                    For Each item As EducationContactItem In mEducationContact.EducationContactItems
                        If item.BrokenRules.Count > 0 Then
                            Dim r As New DRALENIA.BPDS.Rule
                            For Each r In item.BrokenRules
                                mBrokenRules.Add(r)
                            Next
                        End If
                    Next
                Else
                    ' A missing topic is an error only while the list is enabled. The No Show and
                    ' Client Refused options disable the list, so those contacts may have no
                    ' items.
                    If lstTopicDiscussed.Enabled Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, objRes.GetString(10041).Replace("{Control Label}", lstTopicDiscussed.Tag), String.Empty, lstTopicDiscussed.Tag)
                    End If
                End If

                ' The date must not fall before the date of birth, the application date or the
                ' certification start date. Each check is skipped when the date is empty or the
                ' related member or certification object is Nothing.
                If Not (uccContactDate.Value Is DBNull.Value) And Not (Me.Participant.Member Is Nothing) Then
                    If CDate(uccContactDate.Value) < Me.Participant.Member.DateOfBirth Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "The date entered must be equal to or greater than the participant's date of birth.", String.Empty, "ContactDate")
                    End If
                End If

                If Not (uccContactDate.Value Is DBNull.Value) And Not (Me.Participant.Member Is Nothing) Then
                    If CDate(uccContactDate.Value) < Me.Participant.Member.ApplicationDate Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "The date entered must be equal to or greater than the participant's application date.", String.Empty, "ContactDate")
                    End If
                End If

                If Not (uccContactDate.Value Is DBNull.Value) And Not (Me.Participant.Certification Is Nothing) Then
                    If CDate(uccContactDate.Value) < Me.Participant.Certification.StartDate Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "The date entered must be equal to or greater than the participant's certification start date.", String.Empty, "ContactDate")
                    End If
                End If

                If Not (uccContactDate.Value Is DBNull.Value) And mSelectedContact Is Nothing Then
                    Dim filteredCollection As WIC.Participant.EducationContacts
                    If ContactMethod = IndividualContactMethod Then
                        filteredCollection = mParticipant.EducationContacts.FilterByContactMethod(IndividualContactMethod)
                    Else
                        filteredCollection = mParticipant.EducationContacts.FilterByContactMethod(GroupContactMethod)
                    End If

                End If


                ' Applies only to new contacts. The participant's contacts are scanned for an
                ' exact date, method and type match (a duplicate). Failing that, any same-method
                ' contact dated on or after the new date is an error. Example: a new contact on
                ' 03/01 against an existing same-method contact on 03/05 gives "previous education
                ' contact on 03/05/yyyy".
                If Mode = ModeEnum.etAdd Then
                    If mSelectedContact Is Nothing Then
                        Dim currentDate As New Date
                        Dim prevDate As Date

                        For Each contact As EducationContact In Participant.EducationContacts
                            If (contact.ContactDate = uccContactDate.Value) And (contact.MethodCode = mContactMethod) And (contact.TypeCode = cboType.SelectedValue) Then
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, objRes.GetString(10130).Replace("{date of most previous goal setting record}", Format(mEducationContact.ContactDate, "MM/dd/yyyy")), "", "ContactDate")
                                Exit For
                            Else
                                currentDate = contact.ContactDate
                                ' Consecutive same-method contacts with the same date are compared only once.
                                If Not currentDate.Equals(prevDate) Then
                                    If CDate(uccContactDate.Value) <= currentDate AndAlso contact.MethodCode = mContactMethod Then
                                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, "The date must be greater than the participant’s previous education contact on " & Format(currentDate, "MM/dd/yyyy") & ".", String.Empty, "ContactDate")
                                        Exit For
                                    End If
                                End If
                                ' prevDate tracks only same-method contacts. It starts at the
                                ' default Date, so the first contact is always compared.
                                If contact.MethodCode = mContactMethod Then prevDate = currentDate
                            End If
                        Next
                    End If
                End If
            Else
                ' Light checks used while the date field validates: the date is required and may
                ' not be later than today.
                If uccContactDate.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, objRes.GetString(10032).Replace("{Control Label}", " Contact Date"), String.Empty, "ContactDate")
                End If

                If Not (uccContactDate.Value Is DBNull.Value) Then
                    If uccContactDate.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, objRes.GetString(10005), String.Empty, "ContactDate")
                    End If
                End If
            End If
        Catch ex As Exception
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, ex.Message, String.Empty, String.Empty)
        Finally
            If mBrokenRules.Count > 0 Then
                Throw (New FormVerificationException(mBrokenRules))
            End If
            objRes = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new EducationContact from the controls, with one EducationContactItem per selected
    ''' topic, and verifies it; a broken rule stops the save here. It then saves through the service
    ''' agent, records the staff task and cert history step, reloads the participant's contacts and
    ''' closes the dialog with OK. Errors other than the two mapped SQL cases propagate to
    ''' btnOK_Click.
    ''' </summary>
    Private Sub SaveEducationContact()
        Dim sourceScreen As String = String.Empty
        Dim educationItem As EducationContactItem
        Dim educationTopic
        Dim certHistoryManagerObj As CertHistoryManager
        Try

            'Copy controls data to business object
            mEducationContact = New EducationContact

            If Not (uccContactDate.Value Is DBNull.Value) Then
                mEducationContact.ContactDate = uccContactDate.Value
            End If

            If Not (cboType.SelectedIndex = -1) Then
                mEducationContact.TypeCode = cboType.SelectedValue
            End If

            For Each educationTopic In lstTopicDiscussed.SelectedItems
                educationItem = New EducationContactItem
                With educationItem
                    .StateWicId = mParticipant.StateWicId
                    .ContactDate = mEducationContact.ContactDate
                    .MethodCode = mContactMethod
                    If Not (cboType.SelectedIndex = -1) Then
                        .TypeCode = cboType.SelectedValue
                    End If
                    .TopicCode = CType(educationTopic, EducationTopic).TopicCode
                    ' CertStartDate is stamped only when the form is editable, a certification
                    ' exists and no mid-certification assessment is in progress; otherwise it is
                    ' left unset.
                    If Not IsViewOnly Then
                        If Not mParticipant.Certification Is Nothing Then
                            If Not mParticipant.IsMidCertificationAssessmentInProcess Then
                                .CertStartDate = mParticipant.Certification.StartDate
                            End If
                        End If
                    End If

                End With
                mEducationContact.EducationContactItems.Add(educationItem)
            Next

            mEducationContact.MethodCode = mContactMethod
            mEducationContact.StateWicId = mParticipant.StateWicId
            mEducationContact.Refused = rdoClientRefused.Checked
            mEducationContact.NoShow = rdoNoShow.Checked
            If Not (cboType.SelectedIndex = -1) Then
                mEducationContact.TypeCode = cboType.SelectedValue
            End If

            If Not (mParticipant.Member Is Nothing) Then
                mEducationContact.WICStatusCode = mParticipant.Member.WicStatusCode
            End If

            If Not IsViewOnly Then
                If Not mParticipant.Certification Is Nothing Then
                    If Not mParticipant.IsMidCertificationAssessmentInProcess Then
                        mEducationContact.CertStartDate = mParticipant.Certification.StartDate
                    End If
                End If
            End If

            Verify()
            ' The original keys are copied while ContactDate holds the date first loaded, then the
            ' current date is restored. The stored row is located by its old date while the new
            ' date is written.
            mEducationContact.ContactDate = mOriginalDate
            mEducationContact.ModifyUserId = WIC.Common.Utilities.GetModifyUserID()
            modDBHelper.CopyCurrentKeysToOriginalKeys(mEducationContact)
            mEducationContact.ContactDate = uccContactDate.Value

            mEducationContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveEducationContact(mEducationContact, sourceScreen)
            ' if entering the first nutrition education (and not retaking cert).. 
            ' also, record staff task. 
            If (Me.Participant.CertHistoryControl.CertHistoryType Is Nothing) Then
                'enter scenario
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(WIC.Utilities.StaffTask.NutritionEducationRecorded, 1)
            End If
            'TFS#3546 : Update Cert History on EducationAdd
            certHistoryManagerObj = New CertHistoryManager
            With certHistoryManagerObj
                .UpdateCertHistory(Me.Participant, WIC.Common.Enums.CertStepType.NutritionEducation, CertificationStepTypeEnum.NutritionEducation, True)
            End With


            Me.Participant.EducationContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetEducationContacts(mParticipant.Member.StateWicId)

            Me.DialogResult = DialogResult.OK

        Catch ex As SqlClient.SqlException
            ' A CVT_Raise_Error carries the previous contact's date as its message text, which is
            ' placed into the ordering message. A key violation becomes resource message 10637
            ' with the contact date label. Both are raised against the date control.
            Select Case CType(ex.Number, SqlExceptionNumberEnum)
                Case SqlExceptionNumberEnum.CVT_Raise_Error
                    ' get the error message text from the server..
                    Dim message As String = "The date must be greater than the participant’s previous education contact on " & ex.Message & "."
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, message, String.Empty, uccContactDate.Tag)
                Case SqlExceptionNumberEnum.KeyViolation
                    Dim message As String = WIC.Common.ResourceManager.GetString(10637, lblContactDate.Text)
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, message, String.Empty, uccContactDate.Tag)
                Case Else
                    WIC.Common.Utilities.Rethrow(ex)
            End Select
        Finally
            educationItem = Nothing
            educationTopic = Nothing
        End Try
    End Sub

#End Region

#Region " Protected Methods "

    ''' <summary>
    ''' Escape disposes the form directly, without setting a dialog result.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Dispose()
            Return True
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

#End Region

#Region " Event Handlers "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' All save and verification errors, including FormVerificationException, surface here through
    ''' HandleException. The dialog stays open unless SaveEducationContact reached DialogResult OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            SaveEducationContact()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the combo types, keeps this method's contacts newest first, and sets the icon and
    ''' title by method. It then fills the date, type and outcome option either from SelectedContact
    ''' (edit) or from today and DefaultEducationType (add). The type handler is called directly so
    ''' topics load even if setting SelectedValue raised no change event.
    ''' </summary>
    Private Sub frmEducationContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRes As New WIC.Common.ResourceManager()
        Dim contactFilters As New Filters

        Me.Cursor = Cursors.WaitCursor

        Try
            '#1044 -To load the contact types 
            LoadType()

            objRes = New WIC.Common.ResourceManager()
            contactFilters.Add(New Filter("MethodCode", OperatorType.Equal, mContactMethod), ComparerType.Last)
            mEducationContacts = Me.Participant.EducationContacts.Search(contactFilters)
            mEducationContacts.Sort("ContactDate", SortDirection.Descending)

            If mContactMethod = IndividualContactMethod Then
                Me.Icon = objRes.GetIcon(4023)
            ElseIf mContactMethod = GroupContactMethod Then
                Me.Icon = objRes.GetIcon(4024)
            End If

            If Not (mSelectedContact Is Nothing) Then
                If mContactMethod = IndividualContactMethod Then
                    Me.Text = EditIndividualContact
                ElseIf mContactMethod = GroupContactMethod Then
                    Me.Text = EditGroupContact
                End If

                uccContactDate.Text = mSelectedContact.ContactDate
                ' An edited contact's type cannot change, since the type is part of what
                ' identifies the stored contact's topics.
                cboType.Enabled = False
                cboType.SelectedValue = mSelectedContact.TypeCode
                cboType_SelectedIndexChanged(Nothing, Nothing)
                ' No Show is disabled only when InvokedByCGS is set and no mid-certification
                ' assessment is in progress.
                rdoNoShow.Enabled = Not (Me.InvokedByCGS AndAlso Not Me.Participant.IsMidCertificationAssessmentInProcess)
                If mSelectedContact.Refused = True Then
                    rdoClientRefused.Checked = True
                ElseIf mSelectedContact.NoShow = True Then
                    rdoNoShow.Checked = True
                Else
                    Try
                        ' The Topics option is checked with its CheckedChanged handler detached
                        ' and is reattached in Finally, even if checking it throws.
                        RemoveHandler rdoTopics.CheckedChanged, AddressOf rdoTopics_CheckedChanged
                        rdoTopics.Checked = True
                    Finally
                        AddHandler rdoTopics.CheckedChanged, AddressOf rdoTopics_CheckedChanged
                    End Try
                End If
            Else
                If mContactMethod = IndividualContactMethod Then
                    Me.Text = AddIndividualContact
                ElseIf mContactMethod = GroupContactMethod Then
                    Me.Text = AddGroupContact
                End If

                uccContactDate.Text = Date.Today

                '#1044 - Introduce selection of contact type
                cboType.SelectedValue = CStr(mDefaultEducationType)
                cboType_SelectedIndexChanged(Nothing, Nothing)
                rdoTopics.Checked = True
                rdoNoShow.Enabled = Not (Me.InvokedByCGS AndAlso Not Me.Participant.IsMidCertificationAssessmentInProcess)
            End If


            ' Group contacts are always type "2" and the type cannot be changed, whatever was set
            ' above.
            If mContactMethod = GroupContactMethod Then
                cboType.SelectedValue = "2"
                cboType.Enabled = False
            End If

            If Not (mEducationContacts Is Nothing) Then
                SelectRequiredTopics()
            End If
        Catch ex As Exception
            HandleException(ex, "Education Contact")
        Finally
            contactFilters = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Releases the form's collections and working objects when the dialog closes.
    ''' </summary>
    Private Sub frmEducationContact_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '#CC-1672-Memory Issue
        'Dispose Collections.
        mEducationTopics = Nothing
        mContactMethod = Nothing
        mEducationContacts = Nothing
        mEducationContact = Nothing
        mBrokenRules = Nothing
    End Sub

    ''' <summary>
    ''' Up and Down arrows are swallowed while the date is empty, so they cannot step an empty
    ''' value.
    ''' </summary>
    Private Sub uccContactDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccContactDate.KeyDown
        If uccContactDate.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the light Verify path and reports broken rules through HandleException. e.Cancel is
    ''' never set, so focus can still leave the date field.
    ''' </summary>
    Private Sub uccContactDate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccContactDate.Validating
        Me.Cursor = Cursors.WaitCursor

        Try
            mFlag = True
            Verify()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mFlag = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each type change rebuilds the topic list in order: load, bind, required topics, then the
    ''' edited contact's topics. Binding clears earlier selections, so that order matters.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        Try
            LoadEducationTopics()
            FillTopicList()
            SelectRequiredTopics()

            If Not (mSelectedContact Is Nothing) Then
                SelectDiscussedTopics()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the required-topic selection after each click on the list.
    ''' </summary>
    Private Sub lstTopicDiscussed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTopicDiscussed.Click
        Me.Cursor = Cursors.WaitCursor

        SelectRequiredTopics()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmEducationContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc gives 13 for Enter, which submits the form just as the OK button does.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only re-enables the list; the other two options disable it and clear its selection.
    ''' </summary>
    Private Sub rdoTopics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTopics.CheckedChanged
        Try
            If rdoTopics.Checked Then
                lstTopicDiscussed.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing No Show clears and disables the topic list, so no items are saved and Verify does
    ''' not require a topic.
    ''' </summary>
    Private Sub rdoNoShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNoShow.CheckedChanged
        Try
            If rdoNoShow.Checked Then
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Client Refused works like No Show: topics are cleared and the list is disabled, so the
    ''' contact is saved with Refused set and no items.
    ''' </summary>
    Private Sub rdoClientRefused_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoClientRefused.CheckedChanged
        Try
            If rdoClientRefused.Checked Then
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
