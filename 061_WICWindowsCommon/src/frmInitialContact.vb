' Shows, edits and saves a participant's initial contact record in a dialog. On load it fills the
' contact type and WIC category combo boxes from cached reference lists. If a state WIC ID is set,
' it fetches the participant's contacts through the participant service agent; otherwise it shows
' the CurrentInitialContact the caller supplied. It then decides which controls are editable from
' the contact's create date, its certification link, the user's permission and the application
' mode. OK runs Verify, which fills mBrokenRules; if any rule is broken the save stops, otherwise
' the controls are copied into CurrentInitialContact and saved unless IsNotToSaveToDatabase is
' set. Callers must set the properties before the form loads, because Load reads them once.
Imports System.Web
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports System.ComponentModel
Imports System.Web.HttpUtility
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Mapping.WicStatusMapping

Public Class frmInitialContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mResourceManager As New WIC.Common.ResourceManager
    Private mMember As New Participant.Member
    Private mStateWICID As String
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleName As String
    Private mName As String
    Private mWicStatus As String
    Private mInitialMigrant As Boolean
    Private mInitialContactDate As Date
    ''' <summary>
    ''' Holds the rules broken by the latest Verify call; btnOk_Click refuses to save while it has
    ''' any entries.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mAppointmentOfferredDate As Date
    ''' <summary>
    ''' Compared in Load against the ParticipantFolder, VOCDialogPrescreen and ApplicantPrescreeing
    ''' constants to decide whether the contact date and selections are required.
    ''' </summary>
    Private mCallingForm As Integer = 0
    Private mContactType As Integer = 0
    Private mComments As String = String.Empty
    Private mIsDateRequired As Boolean = False
    Private mIsOnWICDuringPregnancy As Boolean = False
    ''' <summary>
    ''' Set in Load only when the stored contact list is read and its first item has no
    ''' certification; it then takes the last item in that list.
    ''' </summary>
    Private mPreviousInitialContact As New InitialContact
    ''' <summary>
    ''' The contact the form displays and OK writes back to; btnNewContact_Click replaces it with a
    ''' blank one.
    ''' </summary>
    Private mCurrentInitialContact As New InitialContact
    Private mCertificationID As Integer = 0
    Private mRecentCertificationId As Integer = 0
    Private mCurrentContactCertId As Integer = 0
    Private mInitialContacts As New WIC.Participant.InitialContacts
    Private mIsNotToSaveToDatabase As Boolean = False
    Private mEnableComments As Boolean = False
    Private mNewContactAdded As Boolean = False
    ''' <summary>
    ''' Defaults to True, so callers must set it to False before Load for a read-only view; it feeds
    ''' EnableDisableControls and btnOk.Enabled.
    ''' </summary>
    Private mUserHasFullPermission As Boolean = True

    Private Const Female As String = "F"
    Private Const Male As String = "M"
    Private Const DateFormat As String = "##/##/####"
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Caller identifiers used only in Load's date-required decision.
    ''' </summary>
    Private Const ParticipantFolder As Integer = 1
    Private Const ParticipantList As Integer = 2
    Private Const VOCDialogPrescreen As Integer = 3
    Private Const VOCDialogPF As Integer = 4
    Private Const ApplicantPrescreeing As Integer = 5

#End Region

#Region "Properties"

    Public Property CallingForm() As Integer
        Get
            Return mCallingForm
        End Get
        Set(ByVal Value As Integer)
            mCallingForm = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property InitialMigrant() As Boolean
        Get
            Return mInitialMigrant
        End Get
        Set(ByVal Value As Boolean)
            mInitialMigrant = Value
        End Set
    End Property

    Public Property InitialContactDate() As Date
        Get
            Return mInitialContactDate
        End Get
        Set(ByVal Value As Date)
            mInitialContactDate = Value
        End Set
    End Property

    Public Property AppointmentOfferredDate() As Date
        Get
            Return mAppointmentOfferredDate
        End Get
        Set(ByVal Value As Date)
            mAppointmentOfferredDate = Value
        End Set
    End Property

    Public Property StateWICID() As String
        Get
            Return mStateWICID
        End Get
        Set(ByVal Value As String)
            mStateWICID = Value
        End Set
    End Property

    Public Property ContactType() As Integer
        Get
            Return mContactType
        End Get
        Set(ByVal Value As Integer)
            mContactType = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property MiddleName() As String
        Get
            Return mMiddleName
        End Get
        Set(ByVal Value As String)
            mMiddleName = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
        End Set
    End Property

    ''' <summary>
    ''' Load overwrites this flag when WicStatus is "P" or the caller is a prescreen or participant
    ''' folder form, so a caller's value survives only for other callers.
    ''' </summary>
    Public Property IsDateRequired() As Boolean
        Get
            Return mIsDateRequired
        End Get
        Set(ByVal Value As Boolean)
            mIsDateRequired = Value
        End Set
    End Property


    Public Property PreviousInitialContact() As InitialContact
        Get
            Return mPreviousInitialContact
        End Get
        Set(ByVal value As InitialContact)
            mPreviousInitialContact = value
        End Set
    End Property

    Public Property CurrentInitialContact() As InitialContact
        Get
            Return mCurrentInitialContact
        End Get
        Set(ByVal value As InitialContact)
            mCurrentInitialContact = value
        End Set
    End Property


    Public Property IsOnWICDuringPregnancy() As Boolean
        Get
            Return mIsOnWICDuringPregnancy
        End Get
        Set(ByVal Value As Boolean)
            mIsOnWICDuringPregnancy = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, OK updates CurrentInitialContact in memory without calling the service, and Load
    ''' keeps an older, uncertified contact editable instead of locking it.
    ''' </summary>
    Public Property IsNotToSaveToDatabase() As Boolean
        Get
            Return mIsNotToSaveToDatabase
        End Get
        Set(ByVal Value As Boolean)
            mIsNotToSaveToDatabase = Value
        End Set
    End Property

    Public Property CertificationID() As Integer
        Get
            Return mCertificationID
        End Get
        Set(ByVal Value As Integer)
            mCertificationID = Value
        End Set
    End Property

    Public Property EnableComments() As Boolean
        Get
            Return mEnableComments
        End Get
        Set(ByVal value As Boolean)
            mEnableComments = value
        End Set
    End Property

    Public Property UserHasFullPermission() As Boolean
        Get
            Return mUserHasFullPermission
        End Get
        Set(ByVal value As Boolean)
            mUserHasFullPermission = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Binds the contact type combo to the translation list with a blank item added at index 0
    ''' whose ExternalID is 0, so Verify can treat SelectedIndex &lt;= 0 as "no type chosen".
    ''' </summary>
    Private Sub LoadInitialContactTypes()
        Dim InitialContactTypes As DictionaryListItems
        Dim InitialContactType As DictionaryListItem
        Try

            InitialContactTypes = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.wic_participant_initial_contact_type_xlat_table, True, False)

            InitialContactType = New DictionaryListItem
            InitialContactType.ExternalID = 0
            InitialContactType.Description = ""
            InitialContactTypes.Insert(0, InitialContactType)

            With Me.cboType
                ' A fresh BindingContext gives this combo its own position on the list rather than
                ' sharing one with other controls bound in the form's context.
                .BindingContext = New BindingContext
                .DataSource = InitialContactTypes
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with nothing selected; Load sets the real value afterwards.
                .SelectedIndex = -1
            End With 'Me.cboType

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Binds the WIC category combo to the status codes read from local reference data, plus an
    ''' empty code/description entry added before sorting by Description ascending.
    ''' </summary>
    Private Sub LoadWicCategory()

        Dim WICStatusCategors As New WICStatuses
        Dim WicStatus As New WIC.Common.WicStatus
        Dim LocalReferenceData As LocalCache.LocalReferenceData
        Try
            LocalReferenceData = New LocalCache.LocalReferenceData
            LocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.xlat_wic_status_codes, GetMappings, WICStatusCategors, Nothing, False)
            WicStatus.WicStatusCode = ""
            WicStatus.Description = ""
            WICStatusCategors.Add(WicStatus)
            ' With ordinary string ordering the empty description sorts ahead of all others, which
            ' puts the blank entry at index 0 to match Verify's SelectedIndex <= 0 check.
            WICStatusCategors.Sort("Description", DataAccess.SortDirection.Ascending)

            With Me.cboWICCategory
                .BindingContext = New BindingContext
                .DataSource = WICStatusCategors
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
            End With
        Catch ex As Exception
            Throw ex
        Finally
            WICStatusCategors = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Toggles every editable control together, and always sets New Contact to the opposite state,
    ''' so the user either edits the shown contact or starts a new one. Callers often adjust the
    ''' comment box and New Contact button again afterwards.
    ''' </summary>
    Private Sub EnableDisableControls(ByVal Flag As Boolean)
        Me.uccAppointmentOfferedDate.Enabled = Flag
        Me.uccInitialContactDate.Enabled = Flag
        Me.cboType.Enabled = Flag
        Me.cboWICCategory.Enabled = Flag
        Me.cbMigrantInitContact.Enabled = Flag
        Me.txtCommentText.Enabled = Flag
        Me.btnNewContact.Enabled = Not Flag

    End Sub


    ''' <summary>
    ''' Rebuilds mBrokenRules from the current control values. It checks nothing when the date
    ''' control is disabled, which is how read-only contacts pass. Each rule is tagged with a field
    ''' name.
    ''' </summary>
    Private Sub Verify()
        Try
            Dim InitialContactTypeCodeEmpltyFlag As Boolean = False
            Dim WICStatusCodeEmptyFlag As Boolean = False


            mBrokenRules.Clear()

            ClearHalo()

            ' A disabled date control means the contact is read-only, so no validation applies.
            If Me.uccInitialContactDate.Enabled Then

                ' When required, a missing date, type or category each add an error. The flags
                ' record the type and category checks so the date-present checks below do not add
                ' them a second time.
                If IsDateRequired Then

                    'Firste check if the date exists, then the Contact Code fields
                    If Me.uccInitialContactDate.Value Is Nothing Or Me.uccInitialContactDate.Value Is DBNull.Value Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, Me.mResourceManager.GetString(10032).Replace("{Control Label}", Me.lblDate.Text), "", "InitialContactDate")
                    End If

                    'Check for empty Contact Code
                    If Me.cboType.SelectedIndex <= 0 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, "A selection is required for the Type.", "", "Type")
                        InitialContactTypeCodeEmpltyFlag = True
                    End If

                    'Check if the WIC category is selected
                    If Me.cboWICCategory.SelectedIndex <= 0 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, "A selection is required for the WIC Category.", "", "WIC Category")
                        WICStatusCodeEmptyFlag = True
                    End If
                End If

                'If a date is entered then check whether its not in the future or not more than 30 days in the past
                If Not Me.uccInitialContactDate.Value Is Nothing AndAlso Not Me.uccInitialContactDate.Value Is DBNull.Value Then

                    ' Only the date part is compared, so any time earlier today is accepted.
                    If Me.uccInitialContactDate.Value.toshortdatestring > Date.Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, Me.mResourceManager.GetString(10005).Replace("{Control Label}", Me.lblDate.Text), "", "InitialContactDate")
                    ElseIf DateDiff(DateInterval.Day, CDate(Me.uccInitialContactDate.Value.ToShortDateString()), Now.Date) > 30 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, "The " & Me.lblDate.Text & " cannot be more than 30 days in the past.", "", "InitialContactDate")
                    End If

                    'If the InitialContactTypeCodeEmpltyFlag is false (not tested already), then
                    If Not InitialContactTypeCodeEmpltyFlag Then

                        If Me.cboType.SelectedIndex <= 0 Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, "A selection is required for the Type.", "", "Type")
                        End If

                    End If

                    'If the WICStatusCodeEmptyFlag is false (not tested already), then
                    If Not WICStatusCodeEmptyFlag Then

                        If Me.cboWICCategory.SelectedIndex <= 0 Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, "A selection is required for the WIC Category.", "", "WIC Category")
                        End If

                    End If

                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Resets the controls for a blank contact. The type comes from the business-rule default or
    ''' blank, the date from the current time, the appointment date is empty and the category comes
    ''' from the WicStatus property. Used by Load when no contacts exist and by New Contact.
    ''' </summary>
    Private Sub InitializeControls()
        If BusinessRules.GetCLNInitialContactTypeDefault() <> "" Then
            Me.cboType.SelectedValue = BusinessRules.GetCLNInitialContactTypeDefault()
        Else
            Me.cboType.SelectedValue = ""
        End If
        Me.uccInitialContactDate.Value = Now
        Me.uccAppointmentOfferedDate.Value = DBNull.Value
        Me.txtCommentText.Text = String.Empty
        WIC.Common.Utilities.SetComboBoxValue(Me.cboWICCategory, Me.WicStatus)
        Me.cbMigrantInitContact.Checked = False
    End Sub

#End Region

#Region "Event Handlers for Repository of Events:"

    ''' <summary>
    ''' Fills the lists, loads the contact from the service or from the caller, and sets the enabled
    ''' state and button layout. IsPreviousInitialContact ends True when the shown contact is only
    ''' for viewing, which hides OK and relabels Cancel as Close.
    ''' </summary>
    Private Sub frmInitialContact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        Dim IsPreviousInitialContact As Boolean = False

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "598300")

        Try
            With Me
                .Icon = Me.mResourceManager.GetIcon(4193)
                .Text = "Initial Contact"
            End With

            LoadInitialContactTypes()
            LoadWicCategory()

            ' The business-rule default type is used whenever the shown contact has no saved type.
            Dim InitialContactTypeDefault As String = ""
            If BusinessRules.GetCLNInitialContactTypeDefault() <> "" Then
                InitialContactTypeDefault = BusinessRules.GetCLNInitialContactTypeDefault()
            End If

            If Me.StateWICID <> "" Then

                ' Item 0 of the returned list is treated as the current contact and the last item
                ' as the previous one; the ordering comes from the service.
                mInitialContacts = Instance.ParticipantServicesAgent().GetInitialContacts(Me.StateWICID)

                If Not mInitialContacts Is Nothing AndAlso mInitialContacts.Count > 0 Then
                    Me.CurrentInitialContact = CType(mInitialContacts.Item(0), InitialContact)

                    '** Set the previous initial contact date
                    If Me.CurrentInitialContact.CertificationID = 0 Then
                        Me.PreviousInitialContact = CType(mInitialContacts.Item(mInitialContacts.Count - 1), InitialContact)
                    End If

                    ' A create date of Date.MinValue marks a contact that was never saved, so the
                    ' default type is shown instead of its stored values.
                    If CDate(Me.CurrentInitialContact.CreateDate.ToShortDateString()) <> Date.MinValue Then
                        Me.cboType.SelectedValue = Me.CurrentInitialContact.InitialContactType.ToString()
                        Me.cboWICCategory.SelectedValue = Me.CurrentInitialContact.WICStatus.ToString()
                        Me.cbMigrantInitContact.Checked = Me.CurrentInitialContact.InitialMigrant
                    Else
                        Me.cboType.SelectedValue = InitialContactTypeDefault
                        Me.cbMigrantInitContact.Checked = False
                    End If

                    ' Date.MinValue is the record's "no date" value and is shown as an empty
                    ' control.
                    If Me.CurrentInitialContact.InitialContactDate = Date.MinValue Then
                        Me.uccInitialContactDate.Value = DBNull.Value
                    Else
                        Me.uccInitialContactDate.Value = Me.CurrentInitialContact.InitialContactDate
                    End If
                    If Me.CurrentInitialContact.AppointmentOfferredDate = Date.MinValue Then
                        Me.uccAppointmentOfferedDate.Value = DBNull.Value
                    Else
                        Me.uccAppointmentOfferedDate.Value = Me.CurrentInitialContact.AppointmentOfferredDate
                    End If
                    Me.txtCommentText.Text = Me.CurrentInitialContact.Comments

                    ' A contact created today stays editable, subject to permission. An older one
                    ' is locked, but its comments remain editable while it is not linked to a
                    ' certification.
                    If CDate(Me.CurrentInitialContact.CreateDate.ToShortDateString()) = Date.Today() Then
                        EnableDisableControls(mUserHasFullPermission)
                    Else
                        EnableDisableControls(False)
                        IsPreviousInitialContact = True
                        If Me.CurrentInitialContact.CertificationID = 0 Then
                            Me.txtCommentText.Enabled = mUserHasFullPermission
                            IsPreviousInitialContact = False
                        End If
                    End If
                Else
                    ' The participant has no contacts yet, so a blank, editable contact is
                    ' offered.
                    InitializeControls()
                    EnableDisableControls(mUserHasFullPermission)
                End If

            Else
                ' Without a state WIC ID, the caller's contact counts as existing if it has a
                ' create date or a nonzero type.
                If CDate(Me.CurrentInitialContact.CreateDate.ToShortDateString()) <> Date.MinValue Or _
                        (Me.CurrentInitialContact.InitialContactType.ToString().Trim() <> "" AndAlso _
                        Me.CurrentInitialContact.InitialContactType <> 0) Then

                    Me.cboType.SelectedValue = Me.CurrentInitialContact.InitialContactType.ToString()
                    WIC.Common.Utilities.SetComboBoxValue(Me.cboWICCategory, Me.CurrentInitialContact.WICStatus)
                    Me.cbMigrantInitContact.Checked = Me.CurrentInitialContact.InitialMigrant
                Else
                    Me.cboType.SelectedValue = InitialContactTypeDefault
                    WIC.Common.Utilities.SetComboBoxValue(Me.cboWICCategory, Me.WicStatus)
                    Me.cbMigrantInitContact.Checked = False
                End If

                If Me.CurrentInitialContact.InitialContactDate = Date.MinValue Then
                    ' Unlike the service branch, a missing date here defaults to the current time
                    ' rather than an empty control.
                    uccInitialContactDate.Value = Now
                Else
                    Me.uccInitialContactDate.Value = Me.CurrentInitialContact.InitialContactDate
                End If

                If Me.CurrentInitialContact.AppointmentOfferredDate = Date.MinValue Then
                    Me.uccAppointmentOfferedDate.Value = DBNull.Value
                Else
                    Me.uccAppointmentOfferedDate.Value = Me.CurrentInitialContact.AppointmentOfferredDate
                End If
                Me.txtCommentText.Text = Me.CurrentInitialContact.Comments

                ' An older contact is locked only when it will be saved to the database; in
                ' memory-only mode it stays editable.
                If (CDate(Me.CurrentInitialContact.CreateDate.ToShortDateString()) = Date.Today()) Then
                    EnableDisableControls(mUserHasFullPermission)
                ElseIf Not Me.IsNotToSaveToDatabase Then
                    EnableDisableControls(False)
                    IsPreviousInitialContact = True
                Else
                    EnableDisableControls(mUserHasFullPermission)
                End If


            End If

            If Me.StateWICID <> "" Then
                Me.lblWICIDValText.Text = Me.StateWICID
            End If


            ' Produces "First M. Last" when a middle name or initial is present, otherwise "First
            ' Last"; nothing is shown unless both first and last names are set.
            If Me.LastName <> "" And Me.FirstName <> "" Then
                If Me.MiddleName IsNot Nothing AndAlso Me.MiddleName.Trim() <> "" Then
                    Me.lblNameValText.Text = Me.FirstName & " " & Me.MiddleName & ". " & Me.LastName
                Else
                    Me.lblNameValText.Text = Me.FirstName & " " & Me.LastName
                End If
            End If

            ' The certification link overrides the enabling above: a certified contact is fully
            ' read-only, while an uncertified one keeps comments editable (per permission) and New
            ' Contact disabled.
            If Me.CurrentInitialContact.CertificationID > 0 Then
                EnableDisableControls(False)
                IsPreviousInitialContact = True
            Else
                Me.txtCommentText.Enabled = mUserHasFullPermission
                Me.btnNewContact.Enabled = False
                IsPreviousInitialContact = False
            End If

            ' A pending status "P" or a prescreen caller requires the date. Because
            ' ParticipantFolder is 1 and the prescreen callers are 3 and 5, the next check can
            ' only cancel the requirement in the "P" case.
            If Me.WicStatus = "P" Or Me.CallingForm = VOCDialogPrescreen Or Me.CallingForm = ApplicantPrescreeing Then
                mIsDateRequired = True
            End If
            If Me.CallingForm = ParticipantFolder Then
                mIsDateRequired = False
            End If

            ' Reapplies the type, category and migrant values so the final selection follows
            ' CurrentInitialContact whichever branch ran above; the else path leaves the category
            ' as already set.
            If CDate(Me.CurrentInitialContact.CreateDate.ToShortDateString()) <> Date.MinValue Or _
                        (Me.CurrentInitialContact.InitialContactType.ToString().Trim() <> "" AndAlso _
                        Me.CurrentInitialContact.InitialContactType <> 0) Then

                Me.cboType.SelectedValue = Me.CurrentInitialContact.InitialContactType.ToString()
                Me.cboWICCategory.SelectedValue = Me.CurrentInitialContact.WICStatus.ToString()
                Me.cbMigrantInitContact.Checked = Me.CurrentInitialContact.InitialMigrant
            Else
                Me.cboType.SelectedValue = InitialContactTypeDefault
                Me.cbMigrantInitContact.Checked = False
            End If

            ' Any application mode other than None makes the form view-only. An empty initial
            ' contact date is cleared so the current time set earlier is not shown.
            If WIC.Common.Utilities.ApplicationMode <> WIC.Common.Utilities.ApplicationModeType.None Then

                EnableDisableControls(False)

                Me.btnNewContact.Enabled = False
                Me.txtCommentText.Enabled = False
                Me.btnOk.Visible = False
                Me.btnCancel.Text = "&Close"
                If Me.CurrentInitialContact.InitialContactDate = Date.MinValue Then
                    uccInitialContactDate.Value = Nothing
                End If

            ElseIf Not IsPreviousInitialContact Then

                Me.btnOk.Visible = True
                Me.btnCancel.Text = "Cancel"

            Else
                Me.btnOk.Visible = False
                Me.btnCancel.Text = "&Close"
            End If

            ' Set from permission whether or not OK is visible.
            Me.btnOk.Enabled = mUserHasFullPermission

        Catch ex As Exception
            ' Load errors are reported and the form stays open with whatever state was reached.
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Clears the new-contact marker so the blank contact started with New Contact is not
            ' seen as added; the form then closes without setting DialogResult.OK.
            If Me.CurrentInitialContact.NewContactAdded Then
                Me.CurrentInitialContact.NewContactAdded = False
            End If
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever the form closes, including after OK, so NewContactAdded always reads False
    ''' afterwards; it also drops the form's references to the resource manager, rules and member.
    ''' </summary>
    Private Sub frmIntiialContact_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try
            If Me.CurrentInitialContact.NewContactAdded Then
                Me.CurrentInitialContact.NewContactAdded = False
            End If
            mResourceManager = Nothing
            mBrokenRules = Nothing
            mMember = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Validates, copies the control values into CurrentInitialContact, saves unless in memory-only
    ''' mode, and returns DialogResult.OK.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim InitialContacts As New Participant.InitialContacts

            Verify()

            If mBrokenRules.Count > 0 Then
                ' The exception is caught below and passed to HandleException; DialogResult is not
                ' set, so the dialog stays open for correction.
                Throw New FormVerificationException(mBrokenRules)
            End If

            Dim InitialContactDate As String = String.Empty
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator

            If Not Me.uccInitialContactDate.Value Is Nothing AndAlso Not Me.uccInitialContactDate.Value Is DBNull.Value Then
                ' The short date string is converted back to a Date when assigned, which drops the
                ' time part.
                Me.CurrentInitialContact.InitialContactDate = Me.uccInitialContactDate.Value.toshortdatestring
            Else
                Me.CurrentInitialContact.InitialContactDate = Date.MinValue
            End If

            If Not Me.uccAppointmentOfferedDate.Value Is Nothing AndAlso Not Me.uccAppointmentOfferedDate.Value Is DBNull.Value Then
                Me.CurrentInitialContact.AppointmentOfferredDate = Me.uccAppointmentOfferedDate.Value.toshortdatestring
            Else
                Me.CurrentInitialContact.AppointmentOfferredDate = Date.MinValue
            End If

            Me.CurrentInitialContact.InitialContactType = Me.cboType.SelectedValue
            Me.CurrentInitialContact.WICStatus = Me.cboWICCategory.SelectedValue
            Me.CurrentInitialContact.InitialMigrant = Me.cbMigrantInitContact.Checked

            Me.CurrentInitialContact.StateWicId = Me.StateWICID
            ' Any non-positive certification ID is stored as 0, the value the form treats as "not
            ' linked".
            If Me.CertificationID > 0 Then
                Me.CurrentInitialContact.CertificationID = Me.CertificationID
            Else
                Me.CurrentInitialContact.CertificationID = 0
            End If
            Me.CurrentInitialContact.Comments = Me.txtCommentText.Text.Trim()

            If Not Me.IsNotToSaveToDatabase Then
                ' The service returns the saved contact, which replaces the in-memory one so later
                ' reads see what was stored.
                Me.CurrentInitialContact = Instance.ParticipantServicesAgent().SaveInitialContact(Me.CurrentInitialContact)
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmInitialcontact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    End Sub

    ''' <summary>
    ''' When attached to a KeyPress event, it swallows any character that IsAlphanumeric rejects by
    ''' marking the key as handled.
    ''' </summary>
    Private Sub txtcommenttextKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not (WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar)))
    End Sub

#End Region

    ''' <summary>
    ''' Refetches the stored contacts and refuses when the first one is not yet linked to a
    ''' certification, because only one unlinked contact may exist. Otherwise it swaps in a blank
    ''' contact marked NewContactAdded and makes the form editable with OK as the default button.
    ''' </summary>
    Private Sub btnNewContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewContact.Click

        If Me.StateWICID <> "" Then
            Dim InitialContacts As New Participant.InitialContacts
            InitialContacts = Instance.ParticipantServicesAgent().GetInitialContacts(Me.StateWICID)
            If Not InitialContacts Is Nothing AndAlso InitialContacts.Count > 0 Then
                If InitialContacts.Item(0).CertificationID <= 0 Then
                    MsgBox("A new initial contact cannot be created because there is already an initial contact that has not been linked to a certification.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Sub
                End If
            End If

        End If

        Me.CurrentInitialContact = New Participant.InitialContact()
        Me.CurrentInitialContact.NewContactAdded = True
        ' A new contact starts unlinked; OK therefore stores CertificationID 0 unless the caller
        ' sets the property again.
        Me.CertificationID = 0
        InitializeControls()
        EnableDisableControls(mUserHasFullPermission)
        Me.btnCancel.Text = "Cancel"
        Me.btnOk.Visible = True
        Me.btnOk.Enabled = mUserHasFullPermission
        Me.btnOk.Text = "OK"
        ' Enter now triggers OK, which runs the same validation as a click.
        AcceptButton = btnOk
        Me.uccInitialContactDate.Focus()
    End Sub

End Class
