' Shows one step of the guided certification in a dialog and sends the edited participant back to
' the caller. Before the form loads, the caller sets Participant, OrgParticipant and
' CertificationStep, and for recertification InRecertification. Load builds the matching step
' control, gives it the shared participant, sizes the form in AlignControl and puts the control in
' grpGSControl. Demographics, health information and referrals show OK and Cancel, and btnOK_Click
' checks for changes, records cert history and saves. The other steps show only Close, and the
' FormClosed handler reads their edits back from the control. The flag mIsFormClosedUsingXbutton
' stops FormClosed from repeating work that OK or the category-change path has already done, and
' the caller reads the results from Participant, DialogResult and the status flags.
Imports WIC.Common.Utilities
Imports WIC.Common.Constants
Imports WIC.Common.Enums
Imports WIC.Participant
Imports WIC.Windows.Participant
Imports WIC.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports SecurityManager = WIC.[Shared].Security

''' <summary>
''' The form keeps one working participant, the step control that edits it and a few flags the
''' caller reads after the dialog closes. Load must run before OK, Cancel or Close, because every
''' later handler casts mCertificationStepControl to the control type for the current step.
''' </summary>
Public Class frmCertificationStep

#Region "Private Members"

    ''' <summary>
    ''' Working participant for the step. After OK or close it is replaced by the control's
    ''' participant, by the object returned from a service save or reassessment, or by a fresh
    ''' server load on Cancel.
    ''' </summary>
    Private mParticipant As Participant.Participant
    ''' <summary>
    ''' Snapshot of the participant before the step. Demographics OK compares WIC status against it,
    ''' and the No answer in the category prompt restores date of birth and status from it.
    ''' </summary>
    Private mOrgParticipant As Participant.Participant
    ''' <summary>
    ''' Chooses which control Load builds, the layout AlignControl applies and the branch that OK,
    ''' Cancel and FormClosed take.
    ''' </summary>
    Private mCertificationStep As Participant.CertificationStepTypeEnum
    ''' <summary>
    ''' Typed as Object because it holds whichever step control Load created. Each cast in OK,
    ''' Cancel and FormClosed must match the current step, or it throws InvalidCastException.
    ''' </summary>
    Private mCertificationStepControl As Object
    ''' <summary>
    ''' Supplies the form icon in AlignControl. The Closing handler releases it.
    ''' </summary>
    Private mResourceManager As New ResourceManager()
    Private mUtilities As Common.Utilities
    ''' <summary>
    ''' Set only on Cancel from Demographics, copied from the demographics control.
    ''' </summary>
    Private mIsIncomeChanged As Boolean
    ''' <summary>
    ''' Breastfeeding amount code read in Load before any edits, so HealthInfo OK can tell whether
    ''' it changed. For a pregnant member with a Pregnancy record it holds BFAmtDuringPreg instead
    ''' of the child's code.
    ''' </summary>
    Private mOriginalBFCode As String
    ''' <summary>
    ''' Multiple-birth flag read in Load, passed with mOriginalBFCode to the pregnancy prescription
    ''' check.
    ''' </summary>
    Private mOriginalPregMult As Boolean
    ''' <summary>
    ''' Stays True until OK finishes or the category-change path runs. While it is True, FormClosed
    ''' pulls edits from the control and records history. The No answer in the category prompt
    ''' returns before OK clears it.
    ''' </summary>
    Private mIsFormClosedUsingXbutton As Boolean = True
    ''' <summary>
    ''' Set True only by the Demographics category-change path, which also removes the incomplete
    ''' certification.
    ''' </summary>
    Private mExitDemographics As Boolean = False
    Private mRemovedPendingCert As Boolean = False
    ''' <summary>
    ''' Set True together with ExitDemographics when the category change is confirmed.
    ''' </summary>
    Private mIsWicStatusChanged As Boolean
    ''' <summary>
    ''' When True, Demographics Load resets the identification and residency proof codes.
    ''' Demographics OK clears it once cert history has a CertHistoryType.
    ''' </summary>
    Private mInRecertification As Boolean = False
    ''' <summary>
    ''' Set True on each HealthInfo OK that gets past Verify, even when no health data changed.
    ''' </summary>
    Private mHealthInfoEntered As Boolean = False


    ''' <summary>
    ''' Captions AlignControl gives the form for each step. HealthInfo picks the child or woman
    ''' caption from the certification's WIC status.
    ''' </summary>
    Private Const ReferralsTitle As String = "Referrals/Other Programs"
    Private Const VenaTitle As String = "Nutrition Assessment"
    Private Const DemographicTitle As String = "Demographics Information"
    Private Const WomanHealthInformationTitle As String = "Woman Health Information"
    Private Const ChildHealthInformationTitle As String = "Child Health Information"
    Private Const HeightWeightBloodTitle As String = "Height/Weight and Blood Work"
    Private Const ImmunizationsTitle As String = "Immunizations"
    Private Const RiskFactorsHighRiskTitle As String = "Risk Factors/High Risk"
    Private Const NutritionEducationTitle As String = "Nutrition Education Contact"
    Private Const FoodPrescriptionTitle As String = "Food Prescription"

    ''' <summary>
    ''' Padding AlignControl adds around the step control: 5 to the width, and 30 plus the footer
    ''' height to the height.
    ''' </summary>
    Private Const ExtraFormHight As Integer = 30
    Private Const ExtraFormWidth As Integer = 5

    Private Const PREGNANT_BF_ALERT_TEXT As String = "This household contains a member who is pregnant and breastfeeding.  Please review breastfeeding amount."

    Private WithEvents WomanHealthInfo As New ctlHealthInformation
#End Region

    ''' <summary>
    ''' btnClose has no Handles clause, so its click handler is attached here after the designer
    ''' controls exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler btnClose.Click, AddressOf btnClose_Click
    End Sub

#Region "Public Properties"
    ''' <summary>
    ''' Must be set before Load, which reads Member, Child and Pregnancy from it. After the dialog
    ''' closes it holds the saved or reloaded participant.
    ''' </summary>
    Public Property Participant() As Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Baseline for the category-change check. The caller must set it before Demographics OK, which
    ''' reads its Member.
    ''' </summary>
    Public Property OrgParticipant() As Participant.Participant
        Get
            Return mOrgParticipant
        End Get
        Set(ByVal Value As Participant.Participant)
            mOrgParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Tells the caller that the category was changed and the incomplete certification removed.
    ''' </summary>
    Public Property ExitDemographics() As Boolean
        Get
            Return mExitDemographics
        End Get
        Set(ByVal Value As Boolean)
            mExitDemographics = Value
        End Set
    End Property
    ''' <summary>
    ''' Read by the caller after Cancel from Demographics. It is not changed on OK.
    ''' </summary>
    Public Property IsIncomeChanged() As Boolean
        Get
            Return mIsIncomeChanged
        End Get
        Set(ByVal Value As Boolean)
            mIsIncomeChanged = Value
        End Set
    End Property
    Public Property IsWicStatusChanged() As Boolean
        Get
            Return mIsWicStatusChanged
        End Get
        Set(ByVal Value As Boolean)
            mIsWicStatusChanged = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads. No Case in Load matches a value outside the listed steps,
    ''' which leaves mCertificationStepControl Nothing.
    ''' </summary>
    Public Property CertificationStep() As Participant.CertificationStepTypeEnum
        Get
            Return mCertificationStep
        End Get
        Set(ByVal Value As Participant.CertificationStepTypeEnum)
            mCertificationStep = Value
        End Set
    End Property
    ''' <summary>
    ''' Wraps mRemovedPendingCert.
    ''' </summary>
    Public Property RemoveIncompleteCert() As Boolean
        Get
            Return mRemovedPendingCert
        End Get
        Set(ByVal Value As Boolean)
            mRemovedPendingCert = Value
        End Set
    End Property
    ''' <summary>
    ''' Set by the caller before a recertification's Demographics step.
    ''' </summary>
    Public Property InRecertification() As Boolean
        Get
            Return mInRecertification
        End Get
        Set(ByVal Value As Boolean)
            mInRecertification = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller see that HealthInfo OK ran past Verify.
    ''' </summary>
    Public Property IsHealthInfoEntered() As Boolean
        Get
            Return mHealthInfoEntered
        End Get
        Set(ByVal Value As Boolean)
            mHealthInfoEntered = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' AlignControl hides OK and Cancel on the Close-only steps, so this handler is where their
    ''' edits are taken from the step control and cert history is recorded. Steps with no Case here
    ''' close without saving anything. DialogResult is set to OK for every close of a Close-only
    ''' step that reaches this branch. Exceptions are reported and not rethrown.
    ''' </summary>
    Private Sub frmCertificationStep_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'this event used to save data because breaking fcn else changes lost for certain fields when exiting w/out clicking OK button.  Ex:  p / p / b
        Dim CertHistoryMgr As New Windows.Participant.CertHistoryManager

        ' The handler does nothing when OK or the category-change path has already handled the
        ' step and cleared the flag.
        If mIsFormClosedUsingXbutton Then
            Me.Cursor = Cursors.WaitCursor
            Try
                Select Case mCertificationStep
                    Case CertificationStepTypeEnum.NutritionAssessment
                        ' Taking the participant from the control first means any history check
                        ' below sees the edits made in the step.
                        Me.Participant = (CType(mCertificationStepControl, Windows.Participant.ctlInterviewAgencyTab)).Participant
                        ' History for the assessment is recorded only in Certification mode and
                        ' only when a contact exists for the certification start date. Without
                        ' one, the step closes with no history entry.
                        If mParticipant.CertHistoryControl.CertHistoryType = Enums.CGSMode.Certification Then
                            If Not mParticipant.VenaContacts Is Nothing AndAlso mParticipant.VenaContacts.HasContactForCertification(mParticipant.Certification.StartDate) Then
                                CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.NutritionAssessment, CertificationStepTypeEnum.NutritionAssessment, True)
                            End If
                        End If
                    ' Nutrition education and height, weight and bloodwork only take the control's
                    ' participant back. No history is recorded for them here.
                    Case CertificationStepTypeEnum.NutritionEducationContact
                        Me.Participant = (CType(mCertificationStepControl, Windows.Participant.ctlNutritionContact)).Participant
                    Case CertificationStepTypeEnum.Immunizations
                        Me.Participant = (CType(mCertificationStepControl, CtlImmunizations)).Participant
                        ' Child changes are saved before the history update, and the returned
                        ' child replaces the in-memory one, so the history uses the saved state.
                        If mParticipant.Child.PropertyValuesHaveChanged Then
                            'Save child business object changes
                            mParticipant.Child = ServiceAgents.Instance.ParticipantServicesAgent().SaveChild(mParticipant.Child)
                        End If
                        CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.Immunization, CertificationStepTypeEnum.Immunizations, True)
                    Case CertificationStepTypeEnum.HeightsWeightsAndBloodwork
                        Me.Participant = (CType(mCertificationStepControl, ctlHtWtBlood)).Participant
                    Case CertificationStepTypeEnum.FoodPrescription
                        Me.Participant = (CType(mCertificationStepControl, ctlFoodPrescription)).Participant
                        ' Food prescription history is recorded only in Certification mode. In any
                        ' other mode the participant is still taken from the control.
                        If mParticipant.CertHistoryControl.CertHistoryType = Enums.CGSMode.Certification Then
                            CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.FoodPrescription, CertificationStepTypeEnum.FoodPrescription, True)
                        End If
                    Case CertificationStepTypeEnum.Demographics, CertificationStepTypeEnum.HealthInfo, CertificationStepTypeEnum.ReferralsOtherPrograms
                        ' These steps are saved by OK. Returning here skips the DialogResult
                        ' assignment below.
                        Return
                End Select
                ' A failure in any Case above jumps to the Catch, so this line does not run and
                ' the caller sees the DialogResult the form had before.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the control for the current step, captures the baseline breastfeeding values and sets
    ''' the default buttons. A failure is reported, and the form still opens without a step control.
    ''' </summary>
    Private Sub frmCertificationStep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Logger.Write("CGS Step Load - Start")
            ' The child's code is read first. For a pregnant member with a Pregnancy record, the
            ' check below overwrites it with the pregnancy value.
            If Not mParticipant.Child Is Nothing Then
                mOriginalBFCode = mParticipant.Child.AmountBreastfeedingCode
            End If

            If Not mParticipant.Member Is Nothing AndAlso mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant AndAlso Not mParticipant.Pregnancy Is Nothing Then
                mOriginalBFCode = mParticipant.Pregnancy.BFAmtDuringPreg
                mOriginalPregMult = mParticipant.Pregnancy.IsExpectingMultipleBirths
            End If

            ' The group holds only the current step control, which is added at the end of Load.
            grpGSControl.Controls.Clear()

            ' Each Case follows the same pattern: create the control, put it in Certification
            ' mode, make it editable, point help at the file, give it the participant, store it in
            ' mCertificationStepControl and size the group to fit it.
            Select Case mCertificationStep
                Case CertificationStepTypeEnum.Demographics
                    ctlDemographics = New ctlDemographics
                    ctlDemographics.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlDemographics.IsViewOnly = False
                    ctlDemographics.Initialize()
                    ' The help file path is relative to the application base directory, one folder
                    ' up.
                    ctlDemographics.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    If WIC.LocalCache.BusinessRules.IsPhysicallyPresent() Then ctlDemographics.EnablePhysicallyPresentGroup()
                    ' The proof codes are reset before the control receives the participant, so
                    ' the control loads the reset values.
                    If InRecertification Then
                        mParticipant.Member.IdentificationProofCode = "-1"
                        mParticipant.Member.ResidencyProofCode = "-1"
                    End If
                    ctlDemographics.Participant = mParticipant
                    mCertificationStepControl = ctlDemographics
                    grpGSControl.Size = ctlDemographics.Size
                    ' Marks the member as edited from the guided script before the control works
                    ' on it.
                    mParticipant.Member.InvokedByCGS = True

                Case CertificationStepTypeEnum.HealthInfo
                    ctlHealthInformation = New ctlHealthInformation
                    ctlHealthInformation.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlHealthInformation.IsViewOnly = False

                    ctlHealthInformation.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlHealthInformation.HelpProvider1.SetHelpNavigator(ctlHealthInformation, HelpNavigator.TopicId)

                    ' The help keyword depends on the member's WIC status. Any status not listed
                    ' gets no keyword.
                    Select Case mParticipant.Member.WicStatusCode
                        Case WicStatusCode.Child, WicStatusCode.Infant
                            ctlHealthInformation.HelpProvider1.SetHelpKeyword(ctlHealthInformation, "7005")
                        Case WicStatusCode.Pregnant
                            ctlHealthInformation.HelpProvider1.SetHelpKeyword(ctlHealthInformation, "7002")
                        Case WicStatusCode.BreastFeeding, WicStatusCode.NonBreastFeeding
                            ctlHealthInformation.HelpProvider1.SetHelpKeyword(ctlHealthInformation, "7003")
                    End Select
                    ctlHealthInformation.Participant = mParticipant
                    mCertificationStepControl = ctlHealthInformation
                    grpGSControl.Size = ctlHealthInformation.Size
                    mParticipant.Member.InvokedByCGS = True

                Case CertificationStepTypeEnum.HeightsWeightsAndBloodwork
                    ctlHtWtBlood = New ctlHtWtBlood
                    ctlHtWtBlood.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlHtWtBlood.IsViewOnly = False
                    ctlHtWtBlood.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlHtWtBlood.Participant = mParticipant
                    ctlHtWtBlood.AllowUpdates = True
                    mCertificationStepControl = ctlHtWtBlood
                    grpGSControl.Size = ctlHtWtBlood.Size
                    ' Me.Participant returns mParticipant, so this marks the same member the
                    ' control was given.
                    Me.Participant.Member.InvokedByCGS = True

                Case CertificationStepTypeEnum.Immunizations
                    ctlImmunizations = New CtlImmunizations
                    ctlImmunizations.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlImmunizations.IsViewOnly = False
                    ctlImmunizations.Initialize()
                    ctlImmunizations.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    'SD #12295: incorrect help file implemented for Immunization screen
                    ctlImmunizations.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    ctlImmunizations.HelpProvider1.SetHelpKeyword(Me, "6208")   'Create new help topic for central screen
                    ctlImmunizations.Participant = mParticipant
                    ' Editing is disabled while the certification has neither an end date nor an
                    ' ineligible date. A participant with no Certification counts as completed and
                    ' stays editable.
                    If Not DoesCertificationCompleted() Then
                        ctlImmunizations.EnableControls(False)   'if incomplete certification, disable add/edit ability for BFCode in Immznation window
                    End If
                    ctlImmunizations.Participant = mParticipant
                    mCertificationStepControl = ctlImmunizations
                    grpGSControl.Size = ctlImmunizations.Size
                    ' Enter triggers the control's Add button.
                    Me.AcceptButton = ctlImmunizations.AddButton

                Case CertificationStepTypeEnum.NutritionAssessment
                    ctlVenaContacts = New ctlInterviewAgencyTab
                    ctlVenaContacts.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlVenaContacts.IsViewOnly = False
                    ctlVenaContacts.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlVenaContacts.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    ctlVenaContacts.HelpProvider1.SetHelpKeyword(Me, "500000")
                    Me.AcceptButton = ctlVenaContacts.AddButton
                    ctlVenaContacts.Participant = mParticipant
                    mCertificationStepControl = ctlVenaContacts
                    grpGSControl.Size = ctlVenaContacts.Size

                Case CertificationStepTypeEnum.ReferralsOtherPrograms
                    ctlReferrals = New ctlReferrals
                    ctlReferrals.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlReferrals.IsViewOnly = False
                    ctlReferrals.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlReferrals.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    ctlReferrals.HelpProvider1.SetHelpKeyword(Me, "12901")
                    ctlReferrals.Participant = mParticipant
                    mCertificationStepControl = ctlReferrals
                    grpGSControl.Size = ctlReferrals.Size

                Case CertificationStepTypeEnum.NutritionEducationContact
                    ctlNutritionContact = New ctlNutritionContact
                    ctlNutritionContact.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ctlNutritionContact.IsViewOnly = False
                    ctlNutritionContact.InvokedByCGS = True
                    ' A mid-certification assessment in progress makes MidCert the default
                    ' education type. Otherwise the default is Certification.
                    If mParticipant.IsMidCertificationAssessmentInProcess Then
                        ctlNutritionContact.DefaultEducationType = frmEducationContact.EducationTypeEnum.MidCert
                    Else
                        ctlNutritionContact.DefaultEducationType = frmEducationContact.EducationTypeEnum.Certification
                    End If
                    ctlNutritionContact.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlNutritionContact.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                    ctlNutritionContact.HelpProvider1.SetHelpKeyword(Me, "7501")
                    ctlNutritionContact.Participant = mParticipant
                    mCertificationStepControl = ctlNutritionContact
                    Me.AcceptButton = ctlNutritionContact.AddButton
                    grpGSControl.Size = ctlNutritionContact.Size

                Case CertificationStepTypeEnum.FoodPrescription
                    ctlFoodPrescription = New ctlFoodPrescription
                    ctlFoodPrescription.Mode = Windows.Participant.ctlParticipantControlBase.ModeEnum.Certification
                    ' The control also lists earlier prescriptions.
                    ctlFoodPrescription.ShowPreviousPrescriptions = True
                    ctlFoodPrescription.IsViewOnly = False

                    ctlFoodPrescription.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
                    ctlFoodPrescription.HelpProvider1.SetHelpNavigator(ctlFoodPrescription, HelpNavigator.TopicId)
                    ctlFoodPrescription.HelpProvider1.SetHelpKeyword(ctlFoodPrescription, "6702")
                    ctlFoodPrescription.Participant = mParticipant
                    mCertificationStepControl = ctlFoodPrescription
                    grpGSControl.Size = ctlFoodPrescription.Size
                    Me.AcceptButton = ctlFoodPrescription.AddButton
            End Select

            ' Adjust form height and width depending on the center control displayed.
            AlignControl()

            ' For height, weight and bloodwork, Enter goes to Edit when the control has disabled
            ' Add, and to Add otherwise. This check runs after the control has its participant.
            If mCertificationStep = CertificationStepTypeEnum.HeightsWeightsAndBloodwork Then
                If Not ctlHtWtBlood.AddButton.Enabled Then
                    Me.AcceptButton = ctlHtWtBlood.EditButton
                Else
                    Me.AcceptButton = ctlHtWtBlood.AddButton
                End If
            End If

            ' The control is added only after sizing and button setup, and only when no exception
            ' occurred above.
            grpGSControl.Controls.Add(mCertificationStepControl)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' Set Close button as cancel button, if visible and enable then take precedence.
            If Me.btnClose.Visible AndAlso Me.btnClose.Enabled Then
                ' Escape maps to Close on the steps that show Close and to Cancel on the OK/Cancel
                ' steps, matching the button visibility AlignControl set.
                Me.CancelButton = Me.btnClose
            Else
                Me.CancelButton = Me.btnCancel
            End If
        End Try
        Logger.Write("CGS Step Load - Done")
    End Sub
    ''' <summary>
    ''' Saves the three OK/Cancel steps: Demographics, HealthInfo and Referrals. A step with no
    ''' changes closes with OK and nothing saved. A failure is reported, DialogResult is not set,
    ''' and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Logger.Write("CGS Step OK - Start")

        Dim msg As String
        Dim TypeofChangeIgnore As Boolean
        TypeofChangeIgnore = False
        Dim CertHistoryMgr As New Windows.Participant.CertHistoryManager

        Try
            ' Marks the member before any step logic, so the service calls below see the flag.
            mParticipant.Member.InvokedByCGS = True
            Select Case mCertificationStep
                Case CertificationStepTypeEnum.Demographics
                    ' Additional demographics info is collected and the control's participant
                    ' taken before Verify. If Verify throws, the Catch handles it and the form
                    ' stays open.
                    ctlDemographics.GetDemographicsAdditionInfo2()
                    Me.Participant = (CType(mCertificationStepControl, Windows.Participant.ctlDemographics)).Participant
                    ctlDemographics.Verify()
                    ' Unchanged demographics skip the category check, the history update and the
                    ' risk reassessment.
                    If IsDemographicsInfoChanged() Then

                        If mParticipant.Member.WicStatusCode <> mOrgParticipant.Member.WicStatusCode Then

                            If mParticipant.Member.WicStatusCode <> mOrgParticipant.Member.WicStatusCode Then
                                Dim origWicType As String
                                origWicType = mOrgParticipant.Member.WicStatusCode.ToString
                                ' Status codes form three groups, "I"/"C", "B"/"N" and "P", and a
                                ' change inside a group is ignored. For example, original "C" and
                                ' new "I" sets TypeofChangeIgnore and shows no prompt. Original
                                ' "P" and new "B" falls through to the prompt.
                                Select Case origWicType
                                    Case "I", "C"
                                        If mParticipant.Member.WicStatusCode.ToString = "I" Or mParticipant.Member.WicStatusCode.ToString = "C" Then
                                            TypeofChangeIgnore = True
                                        End If
                                    Case "B", "N"
                                        If mParticipant.Member.WicStatusCode.ToString = "B" Or mParticipant.Member.WicStatusCode.ToString = "N" Then
                                            TypeofChangeIgnore = True
                                        End If
                                    Case "P"
                                        If mParticipant.Member.WicStatusCode.ToString = "P" Then
                                            TypeofChangeIgnore = True
                                        End If
                                End Select
                            End If

                            ' A change across groups discards the current certification, so the
                            ' user is asked first.
                            If TypeofChangeIgnore = False Then
                                ' Changing from one woman status to another OR Woman to Child/Infant OR vice versa. 
                                Dim answer As MsgBoxResult
                                Dim oldStatus As String
                                Dim newStatus As String
                                msg = String.Empty
                                oldStatus = mOrgParticipant.WicStatusDescription
                                newStatus = mParticipant.WicStatusDescription
                                msg = "The applicant's category has been changed from " & oldStatus & " to " & newStatus & "." & vbCrLf
                                msg = String.Concat(msg, vbCrLf & "The current certification attempt will be removed and all changes discarded. You will be returned to the Participant Folder to start a new certification for the selected category." & vbCrLf)
                                msg = String.Concat(msg, vbCrLf & "Continue?")
                                answer = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                                ' No restores date of birth and status on both the participant and
                                ' the control, then returns. The form stays open with
                                ' mIsFormClosedUsingXbutton still True.
                                If answer = MsgBoxResult.No Then
                                    mParticipant.Member.DateOfBirth = mOrgParticipant.Member.DateOfBirth
                                    mParticipant.Member.WicStatusCode = mOrgParticipant.Member.WicStatusCode
                                    ' SD#6505
                                    ctlDemographics.RevertWicStatus(mOrgParticipant.Member.WicStatusCode, mOrgParticipant.Member.DateOfBirth)
                                    Return
                                End If
                                Dim lplFirstname As String
                                Dim lplLastName As String
                                lplFirstname = String.Empty
                                lplLastName = String.Empty
                                ' Names are passed only for the woman statuses "P", "B" and "N".
                                ' For other statuses they go as empty strings.
                                If mParticipant.Member.WicStatusCode.ToString = "P" Or mParticipant.Member.WicStatusCode.ToString = "B" Or mParticipant.Member.WicStatusCode.ToString = "N" Then
                                    lplFirstname = mParticipant.Member.FirstName
                                    lplLastName = mParticipant.Member.LastName
                                End If
                                'SD#6226 - The child is being added to txp_individual_identifier to be able to reserve 
                                'a LPL number for the child before it changes categories from a Pending.
                                ServiceAgents.Instance.ParticipantServicesAgent.CreateChildOrWoman(mParticipant.Member.WicStatusCode, mParticipant.Member.StateWicId, mParticipant.Member.DateOfBirth, mParticipant.Member.GenderCode, lplFirstname, lplLastName)

                                Dim DeletePending As Participant.Participant
                                ' The participant returned by the delete replaces both working
                                ' copies only when it carries a StateWicId. OrgParticipant gets a
                                ' Copy so the two are separate objects.
                                DeletePending = WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeleteIncompleteCert(mParticipant.Member.StateWicId)
                                If Not DeletePending.StateWicId Is Nothing Then
                                    mOrgParticipant = DeletePending.Copy
                                    mParticipant = DeletePending
                                End If
                                IsWicStatusChanged = True
                                ExitDemographics = True
                                ' Clearing the flag first keeps FormClosed from pulling data from
                                ' the control. btnCancel_Click then reloads the participant from
                                ' the server and sets Cancel, which the next line overrides with
                                ' OK.
                                mIsFormClosedUsingXbutton = False
                                btnCancel_Click(sender, e) 'DR#7614 - call CGS cancel routine to remove CH record
                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                                Return
                            End If
                        End If
                        ' The history is updated before the reassessment, and the participant
                        ' returned by ReassessRiskFactors replaces the working one.
                        CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.Demographics, CertificationStepTypeEnum.Demographics, True)
                        ' The Then branch is empty, so InRecertification is cleared only when the
                        ' history has a CertHistoryType.
                        If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
                        Else : InRecertification = False
                        End If
                        Me.Participant = ServiceAgents.Instance.ParticipantServicesAgent().ReassessRiskFactors(Me.Participant)
                    End If

                Case CertificationStepTypeEnum.HealthInfo

                    ' Verify runs on the control before its participant is taken. A failure skips
                    ' the rest, and mHealthInfoEntered stays unchanged.
                    ctlHealthInformation.Verify(True)
                    mParticipant = (CType(mCertificationStepControl, Windows.Participant.ctlHealthInformation)).Participant
                    mHealthInfoEntered = True
                    ' Only changed health data updates history, saves and adjusts prescriptions.
                    ' The history is updated before the save, on the unsaved participant.
                    If IsHealthInfoChanged() Then
                        'Update cert history before save   'DR#7346
                        CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.HealthInfo, CertificationStepTypeEnum.HealthInfo, True)

                        Me.Participant = ServiceAgents.Instance.ParticipantServicesAgent().SaveParticipant(Me.Participant)
                        ' The flag is set again on the participant the save returned.
                        Me.Participant.Member.InvokedByCGS = True
                        ' Only infants and pregnant members have prescription follow-ups. The two
                        ' methods compare against the breastfeeding values captured in Load.
                        Select Case mParticipant.Member.WicStatusCode
                            Case WicStatusCode.Infant
                                ModifyPrescriptionIfBFAmountChangedInfant()
                            Case WicStatusCode.Pregnant
                                ModifyPrescriptionIfPregnantAndBFAmountChanged()
                        End Select
                    End If


                Case CertificationStepTypeEnum.ReferralsOtherPrograms

                    ' The change check reads the referral and other-program lists on mParticipant.
                    ' The control's participant is taken only when something changed.
                    If IsReferralInfoChange(mParticipant) Then
                        mParticipant = (CType(mCertificationStepControl, Windows.Participant.ctlReferrals)).Participant
                        ' Update Participant Certification History
                        CertHistoryMgr.UpdateCertHistory(mParticipant, CertStepType.ReferralsOtherPrograms, CertificationStepTypeEnum.ReferralsOtherPrograms, True)
                        Me.Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)
                    End If

            End Select

            ' Reached by all three steps when nothing threw and no Return ran, and it closes the
            ' dialog with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' This runs after the Try, so it also runs after a reported exception. The two Return
        ' paths above skip it.
        mIsFormClosedUsingXbutton = False
        Logger.Write("CGS Step OK - Done")
    End Sub

    ''' <summary>
    ''' Closing fires before FormClosed. FormClosed does not use mResourceManager, so releasing it
    ''' here does not affect it.
    ''' </summary>
    Private Sub frmCertificationStep_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Free up member
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' While the health information control has focus on a read-only tab, OK and Cancel are
    ''' disabled, so nothing can be saved or discarded from that tab.
    ''' </summary>
    Private Sub ctlHealthInformation_ReadonlyTabFocus(ByVal sender As Object, ByVal e As System.Boolean) Handles ctlHealthInformation.ReadonlyTabFocus
        If e Then
            'Tab focus on read only control.
            btnCancel.Enabled = False
            btnOK.Enabled = False
        Else
            btnOK.Enabled = True
            btnCancel.Enabled = True
        End If
        ' Redraws after the buttons' Enabled state changes.
        Me.ReDrawHalo()
    End Sub


    ''' <summary>
    ''' Close on the Close-only steps: closing the form lets FormClosed take the step's edits and
    ''' record cert history.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops the in-memory edits by reloading the participant from the server. On Demographics it
    ''' keeps the control's copy instead when that member is terminated, and reports the
    ''' income-change flag.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            'If still CGS, child record is terminated due to DR8749.  ensure newest is loaded into CGS
            mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
            ' The cast is safe only for Demographics. Other steps skip this block.
            If mCertificationStep = CertificationStepTypeEnum.Demographics Then ' if cancel from Demogrs CGS, then dont allow income changes &  return child rec to inactive if cancel from Child Demogs
                If CType(mCertificationStepControl, Windows.Participant.ctlDemographics).Participant.Member.IsTerminated Then
                    ' A terminated member in the control's participant replaces the fresh server
                    ' load with a Copy of the control's participant.
                    Me.Participant = CType(mCertificationStepControl, Windows.Participant.ctlDemographics).Participant.Copy
                End If
                ' Income changes are reported to the caller even though the other edits are
                ' discarded.
                IsIncomeChanged = CType(mCertificationStepControl, Windows.Participant.ctlDemographics).IsIncomeChanged
            End If
            'End DR8749
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            ' set the dialog result to None so the user can try to enter the certification again. The form will close
            ' only after the user corrects the problem and the save was successful.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            ' DialogResult is set to None before reporting, so the form stays open.
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first part that is new or has changed values, checking Member,
    ''' Household, MemberOtherInfo, Certification, Child, Pregnancy and Postpartum in that order.
    ''' Missing parts are skipped. If none match, the function ends with the default value False.
    ''' </summary>
    Private Function IsDemographicsInfoChanged() As Boolean


        ' Only Member and the other parts are null-checked. Participant itself must be set.
        If Not Me.Participant.Member Is Nothing Then

            '------------------------------------------------------------
            ' Demographics visit info
            '------------------------------------------------------------
            If Me.Participant.Member.IsNew Then
                Return True
            End If

            If Me.Participant.Member.PropertyValuesHaveChanged Then
                Return True
            End If

        End If


        ' Household is checked even though only Member matters for the category check, so a
        ' household-only change still leads to history and reassessment.
        If Not Me.Participant.Household Is Nothing Then
            '------------------------------------------------------------
            ' Certification info
            '------------------------------------------------------------
            If Me.Participant.Household.IsNew Then
                Return True
            End If

            If Me.Participant.Household.PropertyValuesHaveChanged Then
                Return True
            End If
        End If


        If Not Me.Participant.MemberOtherInfo Is Nothing Then
            If Me.Participant.MemberOtherInfo.IsNew Then
                Return True
            End If

            If Me.Participant.MemberOtherInfo.PropertyValuesHaveChanged Then
                Return True
            End If
        End If

        ' A new or changed certification also counts as a demographics change.
        If Not Me.Participant.Certification Is Nothing Then
            If Me.Participant.Certification.IsNew Then
                Return True
            End If

            If Me.Participant.Certification.PropertyValuesHaveChanged Then
                Return True
            End If
        End If


        ' Child, Pregnancy and Postpartum are checked because status-related data edited on the
        ' demographics screen lives there.
        If Not Me.Participant.Child Is Nothing Then
            If Me.Participant.Child.IsNew Then
                Return True
            End If

            If Me.Participant.Child.PropertyValuesHaveChanged Then
                Return True
            End If
        End If

        If Not Me.Participant.Pregnancy Is Nothing Then
            If Me.Participant.Pregnancy.IsNew Then
                Return True
            End If

            If Me.Participant.Pregnancy.PropertyValuesHaveChanged Then
                Return True
            End If
        End If


        If Not Me.Participant.Postpartum Is Nothing Then
            If Me.Participant.Postpartum.IsNew Then
                Return True
            End If

            If Me.Participant.Postpartum.PropertyValuesHaveChanged Then
                Return True
            End If
        End If


    End Function

    ''' <summary>
    ''' Checks Member, Pregnancy, Postpartum, Child, Woman and each breastfeeding stop reason in
    ''' turn and returns True at the first hit. Member is checked only for changed values, not
    ''' IsNew. With nothing changed, or an empty stop-reason list, the result is False.
    ''' </summary>
    Private Function IsHealthInfoChanged() As Boolean

        Dim bfReasonStop As Participant.ChildBfStopReason


        If Not Me.Participant.Member Is Nothing AndAlso Me.Participant.Member.PropertyValuesHaveChanged Then
            Return True
        End If

        If Not Me.Participant.Pregnancy Is Nothing Then
            If Me.Participant.Pregnancy.IsNew Then
                Return True
            End If

            If Me.Participant.Pregnancy.PropertyValuesHaveChanged Then
                Return True
            End If
        End If

        If Not Me.Participant.Postpartum Is Nothing Then
            If Me.Participant.Postpartum.IsNew Then
                Return True
            End If

            If Me.Participant.Postpartum.PropertyValuesHaveChanged Then
                Return True
            End If
        End If

        If Not Me.Participant.Child Is Nothing Then
            If Me.Participant.Child.IsNew Then
                Return True
            End If

            If Me.Participant.Child.PropertyValuesHaveChanged Then
                Return True
            End If
        End If


        If Not Me.Participant.Woman Is Nothing Then
            If Me.Participant.Woman.IsNew Then
                Return True
            End If

            If Me.Participant.Woman.PropertyValuesHaveChanged Then
                Return True
            End If
        End If
        ' Each stop reason counts when it is new or changed. A Nothing list is skipped.
        If Me.Participant.ChildBfStoppedReasons IsNot Nothing Then
            For Each bfReasonStop In Me.Participant.ChildBfStoppedReasons
                If bfReasonStop.IsNew Then
                    Return True
                End If

                If bfReasonStop.PropertyValuesHaveChanged Then
                    Return True
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Returns True when any referral item on mParticipant is new, changed or marked deleted, or
    ''' when any other-program contact is new or changed. A non-empty DeletedItems list on the
    ''' other-program contacts also counts.
    ''' </summary>
    Private Function IsReferralInfoChange(ByVal OriginalParticipant As Participant.Participant) As Boolean

        Dim refContact As Participant.ReferralContactListItem
        Dim otherProgramContact As Participant.OtherProgramContact

        If Not mParticipant.ReferralContactListItems Is Nothing Then

            For Each refContact In mParticipant.ReferralContactListItems
                If refContact.IsNew Then
                    Return True
                End If

                If refContact.PropertyValuesHaveChanged Then
                    Return True
                End If
                If refContact.IsDeleted Then
                    Return True
                End If
            Next
        End If

        If Not mParticipant.OtherProgramContacts Is Nothing Then

            ' Deleted other-program contacts are detected through DeletedItems and are checked
            ' before the loop.
            If Not mParticipant.OtherProgramContacts.DeletedItems Is Nothing AndAlso mParticipant.OtherProgramContacts.DeletedItems.Count > 0 Then
                Return True
            End If

            For Each otherProgramContact In mParticipant.OtherProgramContacts
                If otherProgramContact.IsNew Then
                    Return True
                End If

                If otherProgramContact.PropertyValuesHaveChanged Then
                    Return True
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Determines whether or not a participants certification has been completed.
    ''' Before a certification is completed, the Immunization screen does not
    ''' allow for adding/removing breastfeeding stop reasons.
    ''' </summary>  
    ''' <returns>Whether or not the certification is completed</returns>
    ''' <remarks></remarks>
    Private Function DoesCertificationCompleted() As Boolean
        ' Starts as True, so a participant with no Certification counts as completed.
        Dim completed As Boolean = True

        ' Incomplete only when both dates are Date.MinValue. For example, an EndDate of MinValue
        ' with an IneligibleDate set still counts as completed.
        If Not mParticipant.Certification Is Nothing AndAlso _
        (mParticipant.Certification.EndDate = Date.MinValue And _
        mParticipant.Certification.IneligibleDate = Date.MinValue) Then

            completed = False
        End If

        Return completed
    End Function
    ''' <summary>
    ''' Sets the caption, size, visible buttons and icon for the current step. It reads the size of
    ''' the control Load created, so it must run after that control exists. For example, a 600 by
    ''' 400 control with a 50-high footer gives a form 605 wide and 480 high.
    ''' </summary>
    Private Sub AlignControl()
        Select Case mCertificationStep
            Case CertificationStepTypeEnum.Demographics
                Me.Text = DemographicTitle

                Me.Width = ctlDemographics.Width + ExtraFormWidth
                Me.Height = ctlDemographics.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnCancel.Visible = True
                Me.btnOK.Visible = True
                Me.btnClose.Visible = False
                ' The icon comes from mResourceManager by the numeric id given.
                Me.Icon = mResourceManager.GetIcon(4032D)
            Case CertificationStepTypeEnum.HealthInfo
                ' The caption is chosen from the certification's WIC status, so Certification must
                ' be set for this step.
                If Me.Participant.Certification.WicStatusCode = WicStatusCode.Infant Or Me.Participant.Certification.WicStatusCode = WicStatusCode.Child Then
                    Me.Text = ChildHealthInformationTitle
                Else
                    Me.Text = WomanHealthInformationTitle
                End If

                Me.Width = ctlHealthInformation.Width + ExtraFormWidth
                Me.Height = ctlHealthInformation.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnCancel.Visible = True
                Me.btnOK.Visible = True
                Me.btnClose.Visible = False
                Me.Icon = mResourceManager.GetIcon(4035D)

            Case CertificationStepTypeEnum.HeightsWeightsAndBloodwork
                Me.Text = HeightWeightBloodTitle

                Me.Width = ctlHtWtBlood.Width + ExtraFormWidth
                Me.Height = ctlHtWtBlood.Height + Me.grpFooter.Height + ExtraFormHight

                ' Close-only steps move Close to where Cancel sits, then hide OK and Cancel.
                Me.btnClose.Location = Me.btnCancel.Location
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnClose.Visible = True
                Me.Icon = mResourceManager.GetIcon(4003D)

            Case CertificationStepTypeEnum.Immunizations
                Me.Text = ImmunizationsTitle

                Me.Width = ctlImmunizations.Width + ExtraFormWidth
                Me.Height = ctlImmunizations.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnClose.Location = Me.btnCancel.Location
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnClose.Visible = True
                Me.Icon = mResourceManager.GetIcon(4003D)

            Case CertificationStepTypeEnum.NutritionAssessment
                Me.Text = VenaTitle

                Me.Width = ctlVenaContacts.Width + ExtraFormWidth
                Me.Height = ctlVenaContacts.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnClose.Location = Me.btnCancel.Location
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnClose.Visible = True
                Me.Icon = mResourceManager.GetIcon(4031D)

            Case CertificationStepTypeEnum.ReferralsOtherPrograms
                Me.Text = ReferralsTitle

                Me.Width = ctlReferrals.Width + ExtraFormWidth
                Me.Height = ctlReferrals.Height + Me.grpFooter.Height + ExtraFormHight

                ' Referrals is the third step saved by OK, so it shows OK and Cancel like
                ' Demographics and HealthInfo.
                Me.btnCancel.Visible = True
                Me.btnOK.Visible = True
                Me.btnClose.Visible = False
                Me.Icon = mResourceManager.GetIcon(4020D)
            Case CertificationStepTypeEnum.NutritionEducationContact
                Me.Text = NutritionEducationTitle

                Me.Width = ctlNutritionContact.Width + ExtraFormWidth
                Me.Height = ctlNutritionContact.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnClose.Location = Me.btnCancel.Location
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnClose.Visible = True
                Me.Icon = mResourceManager.GetIcon(4036D)

            Case CertificationStepTypeEnum.FoodPrescription
                Me.Text = FoodPrescriptionTitle

                Me.Width = ctlFoodPrescription.Width + ExtraFormWidth
                Me.Height = ctlFoodPrescription.Height + Me.grpFooter.Height + ExtraFormHight

                Me.btnClose.Location = Me.btnCancel.Location
                Me.btnCancel.Visible = False
                Me.btnOK.Visible = False
                Me.btnClose.Visible = True
                Me.Icon = mResourceManager.GetIcon(4025D)

        End Select
    End Sub

    ''' <summary>
    ''' For an infant whose breastfeeding amount changed, replaces current and future food
    ''' prescriptions with a default one when staff has permission. Then, if the mother lists this
    ''' infant among her postpartum infants, it updates the mother. BusinessObjectException from the
    ''' mother update is reported here, and other exceptions go up to btnOK_Click's Catch.
    ''' </summary>
    Private Sub ModifyPrescriptionIfBFAmountChangedInfant()

        Dim MomwithPLP As Boolean
        Dim PPOnFoodInst As FoodInstruments.FoodPrescription
        Dim Mother As Participant.Participant
        Dim PPinfant As WIC.Participant.PostPartumInfant

        ' Only infants go on. Other statuses leave the prescriptions unchanged.
        If mParticipant.Member.WicStatusCode <> Common.Enums.WicStatusCode.Infant Then Exit Sub
        'Change the prescription only if one of the following scenarios happens.
        '1.When the BF Amount code for the infant has changed from BFA not EBF to EBf.
        '2.When the BF Amount code for the infant has changed from EBF to BFA not EBF.
        If (Not mOriginalBFCode Is Nothing AndAlso mOriginalBFCode.Trim.Length > 0 AndAlso _
            mOriginalBFCode = Me.Participant.Child.AmountBreastfeedingCode) OrElse _
            ((mOriginalBFCode Is Nothing OrElse mOriginalBFCode.Trim.Length = 0) AndAlso _
            Trim(Me.Participant.Child.AmountBreastfeedingCode).Length = 0) Then
            Exit Sub
        End If

        ' The certification start date is needed to reload prescriptions, so there is nothing to
        ' do without a Certification.
        If Me.Participant.Certification Is Nothing Then
            Exit Sub
        End If

        ' Either Update or Add access to the FoodPackage_636 feature is enough. Without either,
        ' the prescriptions stay unchanged, but the mother check below still runs.
        If SecurityManager.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.FoodPackage_636) _
            OrElse SecurityManager.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.FoodPackage_636) Then

            Dim MotherMsg As String = "The Food Prescription will be changed as a result of the Breastfeeding Status change."
            MsgBox(MotherMsg, MsgBoxStyle.Information, Me.Text)

            Dim defaultPrescriptionDialog As Windows.FoodInstruments.DefaultPrescripton
            ' Prescriptions are deleted and replaced only when current or future ones exist. Each
            ' prescription dated today or later is deleted by StateWicId and date.
            If Me.Participant.HasCurrentorFuturePrescriptions() Then
                'All current and future prescriptions need to be deleted if there are any. 
                'Assuming there are food prescriptions in sets.
                For Each PPOnFoodInst In mParticipant.FoodPrescriptions
                    If PPOnFoodInst.PrescriptionDate >= Today Then
                        ' Delete the prescription with current date in database
                        WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(PPOnFoodInst.StateWicId, PPOnFoodInst.PrescriptionDate)
                    End If
                Next

                ' The list is reloaded from the server after the deletes, so the default
                ' prescription is built from the remaining records.
                Me.Participant.FoodPrescriptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Me.Participant.StateWicId, Me.Participant.Certification.StartDate, Me.Participant.Member.DateOfBirth)

                ' Save the participant object
                defaultPrescriptionDialog = New Windows.FoodInstruments.DefaultPrescripton( _
                                 Me.Participant, Today, Me.Text, False, True)

                ' The new prescription is added and saved only when the dialog was not canceled.
                ' After a cancel, the deleted prescriptions stay deleted.
                If Not defaultPrescriptionDialog.DialogCanceled Then defaultPrescriptionDialog.AddToParticipantAndSave()
            End If
        End If

        'End -- prescription was deleted but will not bother for mother if 1 delete was not successful.


        ' --------------------------
        ' Now check if the mother is a PLP 

        MomwithPLP = False
        Mother = Nothing

        ' The mother is looked up only when both her StateWicId and her date of birth are set on
        ' the child.
        If Me.Participant.Child.MotherStateWicId <> String.Empty AndAlso Me.Participant.Child.MotherDateOfBirth <> Date.MinValue Then
            Mother = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(Me.Participant.Child.MotherStateWicId)

            If Not Mother Is Nothing Then
                If Not Mother.PostPartumInfants Is Nothing AndAlso Mother.PostPartumInfants.Count > 0 Then
                    ' The mother counts as having this infant postpartum only when one of her
                    ' PostPartumInfants has the infant's StateWicId.
                    For Each PPinfant In Mother.PostPartumInfants
                        If PPinfant.StateWicId = Me.Participant.Member.StateWicId Then
                            MomwithPLP = True
                            Exit For
                        End If
                    Next
                End If
            End If
            'Revision#: 11, DR #7650
            If MomwithPLP Then
                Dim AlterdBFAmt As New Windows.Participant.clsAlterPrescription.AlterBfAmt(Me.Participant, Mother, True)
                ' A terminated mother is not updated. Only BusinessObjectException is caught here.
                If Not Mother.Member.IsTerminated Then
                    Try
                        AlterdBFAmt.UpdateMother()
                    Catch ex As DRALENIA.BPDS.BusinessObjectException
                        HandleException(ex, Me.Text)
                    End Try
                End If
            End If
            'If child is PLP or not. Facts:  If the BF Amount code for the infant has changed 
            '                                OR if the mother's prescribed for EBF PLP is “At risk” (ACG), 
            '                                THEN the food prescription is changed for that mother's EBF PLP case to “BF, NEBF (REG)”, 
            '                                ELSE the prescription is left unchanged. 
            '                                (This is regardless of whether the child is NEBF vs. Not “EBF” prior to the change.)


        End If
    End Sub

    ''' <summary>
    ''' For a pregnant member, the health information control compares the participant against the
    ''' breastfeeding code and multiple-birth flag captured in Load. Errors are reported here, so OK
    ''' still closes the form after the save.
    ''' </summary>
    Private Sub ModifyPrescriptionIfPregnantAndBFAmountChanged()

        If Not mParticipant.Pregnancy Is Nothing Then

            Try
                'DR13585 changed to deal with removal of pregnancy tracking
                ctlHealthInformation.ModifyPrescriptionIfPregnantAndBFAmountChanged(mParticipant, mOriginalBFCode, mOriginalPregMult)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Enter while the health information control is active and its IBPButtonFocus is set clicks
    ''' the infants-born button instead of the form's AcceptButton. Every other key goes to the base
    ''' handling. The match depends on the active control's Name being "ctlHealthInformation".
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter AndAlso Me.ActiveControl.Name = "ctlHealthInformation" AndAlso CType(Me.ActiveControl, ctlHealthInformation).IBPButtonFocus Then
            CType(Me.ActiveControl, ctlHealthInformation).btnInfantsBornFromThisPregnancy.PerformClick()
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If

    End Function

End Class
