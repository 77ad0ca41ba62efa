' Decides, when the form is built, whether a participant may receive an additional EBT benefit
' set, and shows that set's first and last dates to use, split into two issuances with their own
' package sizes when needed. The constructor asks CheckProcess for the benefit period and split
' date, fills the date fields and controls, and sets LoadFormOK false with a message whenever the
' set cannot be added. On OK, Verify and SaveData build an issuance list with AddEBTSets,
' direct-ship items are confirmed and separated, and the EBT transmission form runs; on success
' the newest outstanding set is recorded on the certification. The food prescription button
' switches between add and edit depending on whether a prescription dated today exists.
Option Strict Off
Option Explicit On

Imports Wic.Common.Utilities
Imports Wic.Shared
Imports Wic.Shared.Security
Imports Wic.FoodInstruments
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.Windows.Common
Imports Wic.Windows.Reporting
Imports Wic.Common
Imports Wic.Security
Imports Infragistics.Win.UltraWinSchedule
Imports Wic.Windows.Shared
Imports Wic.ServiceAgents
Imports Wic.Participant
Imports Wic.Calendar

Public Class frmAddEBTFI

#Region "Member Variables"
    Private mStateWicId As String
    Private mCertEndDate As Date
    Private mIsValidCert As Boolean
    Private mLastUseDate As Date
    Private mHouseholdId As String
    Private mResourceManager As New ResourceManager
    Private mParticipant As WIC.Participant.Participant
    Private mFoodInstrumentIssuanceList As FoodInstrumentIssuanceList
    Private mReplaceOnly As Boolean = False

    ''' <summary>
    ''' Set by the constructor from SplitIssuanceLDTU whenever a set is to be added; a value later
    ''' than mNewLDTU means the set is shown as two issuances, and SaveData makes the same
    ''' comparison to choose its AddEBTSets call.
    ''' </summary>
    Private mSplitLDTU As Date = DateTime.MinValue
    Private mFirstIssuanceFDTU As Date = DateTime.MinValue
    Private mFirstIssuanceLDTU As Date = DateTime.MinValue
    ''' <summary>
    ''' Package-size code from "0" to "3" computed for the first issuance; it is reused each time
    ''' chkIssuance changes so the radio buttons can be reset.
    ''' </summary>
    Private mSplitPackageSize As String = ""

    ''' <summary>
    ''' The second issuance runs from the day after mSplitLDTU to mNewLDTU; these dates are only
    ''' filled when the set is split.
    ''' </summary>
    Private mSecondIssuanceFDTU As Date = DateTime.MinValue
    Private mSecondIssuanceLDTU As Date = DateTime.MinValue

    ''' <summary>
    ''' Printed first date and last date to use of the whole additional set, both taken from
    ''' fiSetInfo.
    ''' </summary>
    Private mNewFDTU As Date = DateTime.MinValue
    Private mNewLDTU As Date = DateTime.MinValue

    ''' <summary>
    ''' Result of DetermineBenefitsPeriod, kept so SaveData can pass its PrintedFDTU and FDTU to
    ''' AddEBTSets.
    ''' </summary>
    Private fiSetInfo As FISetInfo
    ''' <summary>
    ''' Cleared whenever the set cannot be added or construction fails; exposed through LoadFormOK.
    ''' </summary>
    Private mLoadFormOK As Boolean = True
    Private mAgencyID As String
    Private mClinicID As String

    ''' <summary>
    ''' Compared with Asc of the typed character, so only the Enter key's character code 13 matches;
    ''' Option Strict Off allows the string to be compared with the integer.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Substituted for the #MSG# placeholder of the no-permission message.
    ''' </summary>
    Private Const NoPermissionToAdd As String = "add Food Prescription."
    Private Const NoPermissionToEdit As String = "edit Food Prescription."
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Stores the participant, then runs the eligibility checks and lays out the date and
    ''' package-size controls; all failures are reported by message and by clearing mLoadFormOK
    ''' rather than by throwing.
    ''' </summary>
    Public Sub New(ByVal participant As WIC.Participant.Participant)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        mParticipant = participant

        Try
            Dim resourceManager As New ResourceManager
            Dim fiSets As New FoodInstrumentSetListItems

            Me.Icon = resourceManager.GetIcon(ResourceManager.ApplicationIcons.Wic)

            Dim addSetAlreadyIssued As Boolean
            Dim addSet As Boolean
            addSetAlreadyIssued = False
            HouseholdId = mParticipant.Member.HouseholdId
            StateWicId = mParticipant.Member.StateWicId

            ' Without a certification, CertEndDate keeps Date.MinValue and the check below rejects
            ' the participant.
            If mParticipant.Certification IsNot Nothing Then
                IsValidCert = mParticipant.Certification.IsValid()
                CertEndDate = mParticipant.Certification.EndDate
                'check to see if additional Set has already been issued
                If Instance.ParticipantServicesAgent().GetCertification(mParticipant.Certification.CertificationId).AddSetId > 0 Then
                    'set message to display
                    addSetAlreadyIssued = True
                End If
            End If
            ' A MinValue end date means there is no usable certification, so no later step runs
            ' its benefit checks.
            If CertEndDate = Date.MinValue Then
                MsgBox("A set of benefits can not be added for this participant.", MsgBoxStyle.Critical, Me.Text)
                mLoadFormOK = False
            End If
            Dim validBenefitsRemain As Boolean
            validBenefitsRemain = False
            addSet = False
            ' The benefit period is only queried when no additional set is recorded yet and no
            ' earlier check failed.
            If Not addSetAlreadyIssued And mLoadFormOK Then

                Dim cp As New CheckProcess(mClinicID, mAgencyID)
                ' Only the first MemberIssuance returned for the household and member is used.
                Dim minfo As MemberIssuance = cp.GetOnsiteMemberInfo(HouseholdId, StateWicId)(0)
                cp.LoadParticipantIssuanceInfo(minfo)

                'Get a current list of available food instruments
                fiSetInfo = cp.DetermineBenefitsPeriod(minfo, minfo.CertStartDate, True)
                'Determine if current benefits are valid
                Dim invalidReason As CheckProcess.InvalidBenefitReason = cp.IsValidBenefitsPeriod(minfo, False)
                ' Only the "all benefits already issued" result allows an additional set; any
                ' other result means benefits are still available through Issue Benefits. The set
                ' must also start within 30 days after the certification end: with an end date of
                ' 06/30, a printed FDTU of 07/30 passes and 07/31 does not.
                If invalidReason = CheckProcess.InvalidBenefitReason.ibrAllBenefitsAlreadyIssued Then
                    'if valid check to add set
                    If Not mParticipant.Member.IsTerminated AndAlso fiSetInfo.PrintedFDTU <= DateAdd(DateInterval.Day, 30, CertEndDate) Then
                        addSet = True
                    End If
                Else
                    validBenefitsRemain = True
                End If
                ' Releases this CheckProcess; a new one is created for the split calculation.
                cp = Nothing

            End If

            If addSet Then

                mNewFDTU = fiSetInfo.PrintedFDTU
                ' Compact window for a single issuance; it is enlarged to 415 pixels high when the
                ' set is split.
                Me.Size = New System.Drawing.Size(400, 250)
                lblFDTU.Text = mNewFDTU.ToString("MM/dd/yyyy")
                lblFDTU.ForeColor = SystemColors.Highlight
                mNewLDTU = fiSetInfo.LDTU
                uccLDTU.Value = mNewLDTU
                lblIssuance.Text = "Issuance 1"
                chkIssuance.Enabled = False
                radFull.Checked = True


                Dim cp As New CheckProcess(mClinicID, mAgencyID)
                cp.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT
                ' Asks for the last day of the first issuance when the new set is split, using the
                ' EBT issuance type set just above.
                mSplitLDTU = cp.SplitIssuanceLDTU(HouseholdId, StateWicId, mNewFDTU, mNewLDTU)

                ' The controls ending in _1 hold the first issuance, and the unsuffixed controls
                ' are relabelled as Issuance 2.
                If mSplitLDTU > mNewLDTU Then
                    Me.Size = New System.Drawing.Size(400, 415)
                    lblIssuanceSplitWarning.Visible = True
                    grpIssuance_1.Visible = True
                    chkIssuance_1.Visible = True
                    lblIssuance_1.Visible = True
                    lblFirstDateToUseText_1.Visible = True
                    lblFDTU_1.Visible = True
                    lblLastDateToUse_1.Visible = True
                    uccLDTU_1.Visible = True
                    grpPackageSize_1.Visible = True
                    radFull_1.Visible = True
                    rad34_1.Visible = True
                    rad12_1.Visible = True
                    rad14_1.Visible = True
                    chkIssuance.Visible = True
                    lblIssuance.Text = "Issuance 2"
                    chkIssuance.Enabled = True

                    ' The first issuance ends on the split date and the second starts the next day
                    ' and ends at the set's LDTU.
                    mFirstIssuanceFDTU = mNewFDTU
                    mFirstIssuanceLDTU = mSplitLDTU
                    mSecondIssuanceFDTU = mSplitLDTU.AddDays(1)
                    mSecondIssuanceLDTU = mNewLDTU
                    ' Package size for the first issuance's date range; code "0" unticks
                    ' chkIssuance, which can raise chkIssuance_CheckedChanged before the explicit
                    ' call below.
                    mSplitPackageSize = cp.GetPackageSize(mFirstIssuanceFDTU, mFirstIssuanceLDTU, mParticipant.Certification.WicStatusCode)
                    If mSplitPackageSize = "0" Then
                        chkIssuance.Checked = False
                    End If
                    SetIssanceAndPackageSizeControls(mSplitPackageSize)

                    lblFDTU_1.Text = mFirstIssuanceFDTU.ToString("MM/dd/yyyy")
                    uccLDTU_1.Value = mFirstIssuanceLDTU
                    lblFDTU.Text = mSecondIssuanceFDTU.ToString("MM/dd/yyyy")
                    uccLDTU.Value = mSecondIssuanceLDTU

                    ' Disables the second issuance when its dates are out of order, when it would
                    ' start within one day of the first issuance, or when both issuances end on
                    ' the same day.
                    If mSecondIssuanceLDTU <= mSecondIssuanceFDTU Or mSecondIssuanceFDTU <= mFirstIssuanceFDTU.AddDays(1) Or mSecondIssuanceLDTU = mFirstIssuanceLDTU Or mSecondIssuanceFDTU > mSecondIssuanceLDTU Then
                        chkIssuance.Checked = False
                        chkIssuance.Enabled = False
                        lblFDTU.Text = "N/A"
                        lblFDTU.Enabled = False
                        ' DBNull clears the date control; with chkIssuance unticked, SaveData
                        ' never reads the "N/A" label or this value.
                        uccLDTU.Value = DBNull.Value
                        uccLDTU.Enabled = False
                    End If
                Else
                    'Defect 5755
                    Dim pkgSize As String = cp.GetPackageSize(mNewFDTU, mNewLDTU, mParticipant.Certification.WicStatusCode)
                    ' Preselects the package size for an unsplit set: code "0" selects radFull,
                    ' "1" rad34, "2" rad12 and "3" rad14; any other code leaves the default
                    ' radFull.
                    Select Case pkgSize
                        Case "0"
                            radFull.Checked = True
                        Case "1"
                            rad34.Checked = True
                        Case "2"
                            rad12.Checked = True
                        Case "3"
                            rad14.Checked = True
                    End Select
                End If
                cp = Nothing
            ElseIf mLoadFormOK Then
                ' Reasons are tested in a fixed order, so termination is reported ahead of
                ' remaining benefits, an existing additional set and the 30-day limit.
                Dim reason As String = ""
                If mParticipant.Member.IsTerminated Then
                    reason &= "the certification has been terminated."
                Else
                    If validBenefitsRemain Then
                        reason &= "valid benefits are still available for the participant through Issue Benefits."
                    Else
                        If addSetAlreadyIssued Then
                            reason &= "an additional set has already been issued to this participant."
                        Else
                            ' fiSetInfo is always filled here, because reaching this branch with
                            ' no existing set and mLoadFormOK still true means the benefit-period
                            ' block above ran.
                            If fiSetInfo.PrintedFDTU > DateAdd(DateInterval.Day, 30, CertEndDate) Then
                                reason &= "the Expected FDTU of the additional set is > 30 days past the Certification End Date."
                            Else
                                reason &= "of an unknown reason."
                            End If
                        End If
                    End If
                End If

                MsgBox("A set of benefits cannot be added for this participant because " & reason, MsgBoxStyle.Critical, Me.Text)
                mLoadFormOK = False
            End If
            ' Last dates to use are display-only; SetIssanceAndPackageSizeControls also keeps
            ' uccLDTU disabled.
            uccLDTU.Enabled = False
            uccLDTU_1.Enabled = False
            ' Sets the prescription button's caption before its Enabled state is decided.
            ToggleAddEditFoodPrescription()

            ' The prescription button is enabled only when a set is being added and the
            ' certification end date has already passed.
            If (addSet And CertEndDate < Today) Then
                btnAddEditFoodPrescription.Enabled = True
            Else
                btnAddEditFoodPrescription.Enabled = False
            End If

        Catch ex As Exception
            ' Any exception during setup marks the form as not loadable.
            mLoadFormOK = False
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region

#Region "Public Properties"
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property

    Public Property IsValidCert() As Boolean
        Get
            Return mIsValidCert
        End Get
        Set(ByVal Value As Boolean)
            mIsValidCert = Value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            ' Takes only the date part to drop the time part.
            Return mLastUseDate.Date
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property
    Public WriteOnly Property ReplaceOnly() As Boolean
        Set(ByVal Value As Boolean)
            mReplaceOnly = Value
        End Set
    End Property

    Public Property LoadFormOK() As Boolean
        Get
            Return mLoadFormOK
        End Get
        Set(ByVal value As Boolean)
            mLoadFormOK = value
        End Set
    End Property

#End Region


#Region "Event Handlers"

    ''' <summary>
    ''' The help file path is relative to the application base directory.
    ''' </summary>
    Private Sub frmAddEBTFI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"

        ' The agency and clinic IDs are taken from the logged-in staff member's location and
        ' passed to each CheckProcess created in SaveData and btnOK_Click.
        mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

    End Sub

    ''' <summary>
    ''' The button's caption decides the mode; the text must match exactly, including the &amp;
    ''' accelerator, what ToggleAddEditFoodPrescription assigns.
    ''' </summary>
    Private Sub btnAddEditFoodPrescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEditFoodPrescription.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            If btnAddEditFoodPrescription.Text = "&Add Food Prescription" Then

                ' Either a clinic-level or a global-admin food prescription permission is enough.
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Clinic, FeatureTypeEnum.FoodPrescription) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.GlobalAdmin, FeatureTypeEnum.FoodPrescription) Then

                    Dim prescription As New FoodPrescription

                    ' A new prescription is dated today, which is the date
                    ' ToggleAddEditFoodPrescription looks for.
                    prescription.PrescriptionDate = Today
                    Dim prescriptionForm As New frmFoodPrescription2(False, mParticipant, prescription, True, False, False)
                    Dim result As System.Windows.Forms.DialogResult
                    result = prescriptionForm.ShowDialog
                    If result = System.Windows.Forms.DialogResult.OK AndAlso Not prescriptionForm.FoodPrescription Is Nothing Then
                        ' Reloads today's prescriptions from the service, then takes the
                        ' participant object held by the dialog.
                        Participant.FoodPrescriptions = Instance.FoodInstrumentServiceAgent().GetFoodPrescriptions(Participant.StateWicId, Date.Today, Participant.Member.DateOfBirth)
                        Me.Participant = prescriptionForm.Participant
                    End If
                    prescriptionForm.Dispose()
                Else
                    MsgBox(mResourceManager.GetString(ResourceManager.MessageIdEnum.CustomMessage1).Replace _
                     ("#MSG#", NoPermissionToAdd), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Else ' must be in edit mode

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Clinic, FeatureTypeEnum.FoodPrescription) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.GlobalAdmin, FeatureTypeEnum.FoodPrescription) Then

                    Dim prescription As New FoodPrescription

                    ' retrieve the existing food prescription and pass it to the form
                    For Each prescription In Participant.FoodPrescriptions
                        ' Stops at the first prescription dated today.
                        If prescription.PrescriptionDate = Today Then
                            Exit For
                        End If
                    Next

                    If Not prescription Is Nothing Then

                        Dim prescriptionForm As New frmFoodPrescription2(False, mParticipant, prescription, False, False, False)
                        Dim result As System.Windows.Forms.DialogResult
                        result = prescriptionForm.ShowDialog
                        If result = System.Windows.Forms.DialogResult.OK Then
                            ' Reloads prescriptions after a successful edit; the participant
                            ' object itself is kept.
                            Participant.FoodPrescriptions = Instance.FoodInstrumentServiceAgent().GetFoodPrescriptions(Participant.StateWicId, Date.Today, Participant.Member.DateOfBirth)

                        End If
                        prescriptionForm.Dispose()
                    Else
                        MsgBox("Food Prescription with an Effective Date of today could not be found.", MsgBoxStyle.Critical, Me.Text)
                    End If
                Else
                    MsgBox(mResourceManager.GetString(ResourceManager.MessageIdEnum.CustomMessage1).Replace _
                     ("#MSG#", NoPermissionToEdit), MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

            ' Refreshes the caption so a newly added prescription turns the button into Edit.
            ToggleAddEditFoodPrescription()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Verify runs first and throws on rule failures, so SaveData and every later step are skipped
    ''' and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()
            SaveData()

            Dim splitOrderedSameDayFoodInstrumentIssuanceList As New FoodInstrumentIssuanceList

            ' Direct-ship handling only applies when SaveData produced a non-empty list.
            If Not mFoodInstrumentIssuanceList Is Nothing AndAlso mFoodInstrumentIssuanceList.Count > 0 Then

                ' check for direct ship to participant's home
                If mFoodInstrumentIssuanceList.HasDirectShipItems Then

                    Dim frmIssueBenefitsMessage As New frmDirectShippedItems(mFoodInstrumentIssuanceList, True)
                    frmIssueBenefitsMessage.ShowDialog()

                    ' Any result other than OK leaves the form open for re-editing; Finally still
                    ' restores the cursor.
                    If frmIssueBenefitsMessage.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        mFoodInstrumentIssuanceList = frmIssueBenefitsMessage.FoodInstrumentIssuanceList
                    Else
                        ' user wants to re-edit EBT prescriptions
                        Exit Sub
                    End If
                End If

                ' now divide the list into 2 groups directly ship and regular
                splitOrderedSameDayFoodInstrumentIssuanceList = BenefitsHelper.SplitDirectShipmentIssuances(mFoodInstrumentIssuanceList)

            End If
            ' Cleared only when the EBT items were not received, which blocks both the direct-ship
            ' save and closing the form.
            Dim okToSave As Boolean = True
            Dim cp As New CheckProcess(mClinicID, mAgencyID)
            If Not mFoodInstrumentIssuanceList Is Nothing AndAlso mFoodInstrumentIssuanceList.Count > 0 Then
                'do EBT issuance
                cp.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT
                Dim frmIssueBenefits As New frmEBTIssuance
                frmIssueBenefits.EBTIssuanceMode = EBTBenefitMessageMode.AddReplaceSet
                frmIssueBenefits.OrginalFIIssuanceList = mFoodInstrumentIssuanceList
                ' Milk items are combined into gallons for transmission, while the original list
                ' is kept alongside it.
                frmIssueBenefits.AggregatedFIIssuanceList = cp.AggregateMilkToGallons(mFoodInstrumentIssuanceList)
                frmIssueBenefits.EBTIssuance = New EBTIssuance(cp.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(frmIssueBenefits.AggregatedFIIssuanceList))
                Dim res As System.Windows.Forms.DialogResult = frmIssueBenefits.ShowDialog()
                ' On success the newest outstanding set is recorded as the additional set; return
                ' codes other than success and items-not-received still let the direct-ship save
                ' and close go ahead.
                If frmIssueBenefits.SendReturnCode = EBTIssuanceReturnCode.eBTSuccess Then
                    '------------------------------------------------------
                    ' save/remove eBT add/replace items
                    '------------------------------------------------------
                    Dim oustandingSetsNoSorting As FoodInstrumentSetListItems = Instance.FoodInstrumentServiceAgent().GetOutstandingSets(StateWicId, DateTime.Today, False)

                    ' Sorting by LastUseDate descending puts the set with the latest last date to
                    ' use first, and its ID is stored as AddSetId.
                    If Not oustandingSetsNoSorting Is Nothing AndAlso oustandingSetsNoSorting.Count > 0 Then
                        ' DIVOT add set to certification
                        Dim cert As WIC.Participant.Certification = Instance.ParticipantServicesAgent().GetCertification(Participant.Certifications(0).CertificationId)

                        'sort the sets available for this clinic by the last use date
                        oustandingSetsNoSorting.Sort("LastUseDate", SortDirection.DESC)

                        cert.AddSetId = oustandingSetsNoSorting(0).FoodInstrumentSetId
                        Instance.ParticipantServicesAgent().SaveCertification(cert)
                    End If

                ElseIf frmIssueBenefits.SendReturnCode = EBTIssuanceReturnCode.eBTItemsNotReceived Then
                    ' do not save issuances
                    okToSave = False
                    ' Abort is set without closing, so the form stays on screen.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                    'did not get through the EBT message, DO NOT CLOSE OUT THIS SCREEN
                End If
            End If

            '----------------------------------------------------------------------
            ' save direct shipped issuance
            '----------------------------------------------------------------------
            If okToSave And splitOrderedSameDayFoodInstrumentIssuanceList.Count > 0 Then
                ' Direct-ship issuances are saved after the EBT step, and the returned list is
                ' what gets printed.
                splitOrderedSameDayFoodInstrumentIssuanceList = Instance.FoodInstrumentServiceAgent().SaveFoodInstrumentIssuances(splitOrderedSameDayFoodInstrumentIssuanceList, False)
                cp.PrintDirectShipOrdersAndReceipts(splitOrderedSameDayFoodInstrumentIssuanceList)
            End If
            If okToSave Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            ' An exception whose message contains "file could not be found" is still treated as
            ' success and closes the form with OK.
            HandleException(ex, Me.Text)

            'publish hack 3/29/2010
            If ex.Message.Contains("file could not be found") Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCheckSetMgmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter on the form behaves like the OK button.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Re-applies the package-size layout each time the second issuance is ticked or unticked.
    ''' </summary>
    Private Sub chkIssuance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIssuance.CheckedChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            SetIssanceAndPackageSizeControls(mSplitPackageSize)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' With the second issuance ticked, the first issuance's size is fixed from the code and
    ''' locked, and the second issuance is limited by it: codes "0" and "1" leave only rad14, "2"
    ''' allows rad12 (the default) or rad14, and "3" allows rad34 (the default), rad12 or rad14.
    ''' Unticked, the first issuance's buttons become editable and the second's are locked. An
    ''' unknown code leaves the current selections unchanged.
    ''' </summary>
    Private Sub SetIssanceAndPackageSizeControls(ByVal argPackageSize As String)

        If chkIssuance.Checked Then
            Select Case argPackageSize
                Case "0"
                    radFull_1.Checked = True
                    radFull.Enabled = False
                    rad34.Enabled = False
                    rad12.Enabled = False
                    rad14.Enabled = True
                    rad14.Checked = True
                Case "1"
                    rad34_1.Checked = True
                    radFull.Enabled = False
                    rad34.Enabled = False
                    rad12.Enabled = False
                    rad14.Enabled = True
                    rad14.Checked = True
                Case "2"
                    rad12_1.Checked = True
                    radFull.Enabled = False
                    rad34.Enabled = False
                    rad12.Enabled = True
                    rad12.Checked = True
                    rad14.Enabled = True
                Case "3"
                    rad14_1.Checked = True
                    radFull.Enabled = False
                    rad34.Enabled = True
                    rad34.Checked = True
                    rad12.Enabled = True
                    rad14.Enabled = True
            End Select

            lblFDTU.Enabled = True
            uccLDTU.Enabled = False
            radFull_1.Enabled = False
            rad34_1.Enabled = False
            rad12_1.Enabled = False
            rad14_1.Enabled = False
        Else
            Select Case argPackageSize
                Case "0"
                    radFull_1.Checked = True
                    rad14.Checked = True
                Case "1"
                    rad34_1.Checked = True
                    rad14.Checked = True
                Case "2"
                    rad12_1.Checked = True
                    radFull.Enabled = False
                    rad12.Checked = True
                Case "3"
                    rad14_1.Checked = True
                    rad34.Checked = True
            End Select

            lblFDTU.Enabled = False
            uccLDTU.Enabled = False
            radFull.Enabled = False
            rad34.Enabled = False
            rad12.Enabled = False
            rad14.Enabled = False
            radFull_1.Enabled = True
            rad34_1.Enabled = True
            rad12_1.Enabled = True
            rad14_1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Defaults the caption to Add and switches to Edit only when a prescription dated today
    ''' exists.
    ''' </summary>
    Private Sub ToggleAddEditFoodPrescription()


        Dim prescription As FoodPrescription
        btnAddEditFoodPrescription.Text = "&Add Food Prescription"
        ' see if there are any food prescriptions on this date and if so, make the button an "Edit"
        For Each prescription In Participant.FoodPrescriptions
            If prescription.PrescriptionDate = Today Then
                btnAddEditFoodPrescription.Text = "&Edit Food Prescription"
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Maps each radio group to a package-size code ("0" full through "3"), then calls AddEBTSets:
    ''' for a split set with the second issuance ticked, both issuances are passed; for a split set
    ''' without it, the second issuance's dates and size are passed as MinValue and empty; for an
    ''' unsplit set, only the single issuance from uccLDTU is passed. If no button in a group is
    ''' checked, its code stays empty.
    ''' </summary>
    Private Sub SaveData()

        Dim selnotorVoucherPackageSize As String = ""
        Dim selnotorVoucherPackageSize2 As String = ""

        If rad12.Checked Then
            selnotorVoucherPackageSize = "2"
        ElseIf radFull.Checked Then
            selnotorVoucherPackageSize = "0"
        ElseIf rad34.Checked Then
            selnotorVoucherPackageSize = "1"
        ElseIf rad14.Checked Then
            selnotorVoucherPackageSize = "3"
        End If

        If rad12_1.Checked Then
            selnotorVoucherPackageSize2 = "2"
        ElseIf radFull_1.Checked Then
            selnotorVoucherPackageSize2 = "0"
        ElseIf rad34_1.Checked Then
            selnotorVoucherPackageSize2 = "1"
        ElseIf rad14_1.Checked Then
            selnotorVoucherPackageSize2 = "3"
        End If

        Dim cp As New CheckProcess(mClinicID, mAgencyID)
        cp.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT

        If mSplitLDTU > mNewLDTU Then
            ' With the box ticked, lblFDTU holds a date, so CDate can parse it; the "N/A" label
            ' only appears with the box unticked.
            If chkIssuance.Checked Then
                mFoodInstrumentIssuanceList = cp.AddEBTSets(mParticipant, fiSetInfo.PrintedFDTU, fiSetInfo.FDTU, CDate(uccLDTU_1.Value), selnotorVoucherPackageSize2, CDate(lblFDTU.Text), CDate(uccLDTU.Value), selnotorVoucherPackageSize)
            Else
                mFoodInstrumentIssuanceList = cp.AddEBTSets(mParticipant, fiSetInfo.PrintedFDTU, fiSetInfo.FDTU, CDate(uccLDTU_1.Value), selnotorVoucherPackageSize2, DateTime.MinValue, DateTime.MinValue, "")
            End If
        Else
            mFoodInstrumentIssuanceList = cp.AddEBTSets(mParticipant, fiSetInfo.PrintedFDTU, fiSetInfo.FDTU, CDate(uccLDTU.Value), selnotorVoucherPackageSize, DateTime.MinValue, DateTime.MinValue, "")
        End If

    End Sub
    ''' <summary>
    ''' Collects rule failures only while the second issuance is ticked and throws them together as
    ''' one FormVerificationException, which stops btnOK_Click before SaveData.
    ''' </summary>
    Private Sub Verify()

        'Object that will perform rules checks
        Dim ruleList As New Rules

        If chkIssuance.Checked Then
            ' An empty date control adds a required-field error named after the control's Tag.
            If uccLDTU.Value Is System.DBNull.Value Then
                ruleList.Add(New Rule(Rule.LevelTypeEnum.ErrorType, mResourceManager.GetString(ResourceManager.MessageIdEnum.CustomMessage8).Replace("{Control Label}", CStr(uccLDTU.Tag)), "", CStr(uccLDTU.Tag)))
            End If
            ' Make sure that LDTU entered is not earlier than today
            If uccLDTU.Value < Today Then
                ruleList.Add(New Rule(Rule.LevelTypeEnum.ErrorType, mResourceManager.GetString(ResourceManager.MessageIdEnum.CustomMessage13), "", CStr(uccLDTU.Tag)))
            End If
            If uccLDTU.Value <> Date.MinValue Then
                ' A split date filled by the constructor selects this branch; both branches apply
                ' the same range test.
                If mSplitLDTU > Date.MinValue Then
                    Dim message As String
                    Dim testFDTU As Date
                    testFDTU = mSecondIssuanceFDTU
                    'Move16 make sure that the end date of this set is within the certification peroid or prior to effective Date
                    If uccLDTU.Value < mCertEndDate Or uccLDTU.Value > mNewLDTU Then
                        message = "Last Day to Use must be between " & mCertEndDate.ToString("MM/dd/yyyy") & " and " & mFirstIssuanceFDTU.AddDays(DateTime.DaysInMonth(Now.Year, Now.Month)).ToString("MM/dd/yyyy") & "."
                        ruleList.Add(New Rule(Rule.LevelTypeEnum.ErrorType, message, "", CStr(uccLDTU.Tag)))
                    End If
                Else
                    Dim message As String
                    Dim testFDTU As Date
                    testFDTU = CDate(lblFDTU.Text)
                    'Move16 make sure that the end date of this set is within the certification peroid or prior to effective Date
                    If uccLDTU.Value < mCertEndDate Or uccLDTU.Value > mNewLDTU Then
                        message = "Last Day to Use must be between " & mCertEndDate.ToString("MM/dd/yyyy") & " and " & testFDTU.AddDays(DateTime.DaysInMonth(Now.Year, Now.Month)).ToString("MM/dd/yyyy") & "."
                        ruleList.Add(New Rule(Rule.LevelTypeEnum.ErrorType, message, "", CStr(uccLDTU.Tag)))
                    End If
                End If
            End If
        End If

        ' Any collected rule is raised so the caller's handler can show the list.
        If ruleList.Count > 0 Then
            Throw New FormVerificationException(ruleList)
        End If

    End Sub
#End Region


End Class
