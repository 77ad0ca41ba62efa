' Hosts the guided certification form's shared members: state properties, the Notes and Household
' Alerts dialogs, toolbar and context-menu wiring, and the launcher that runs each certification
' step in a modal frmCertificationStep. LoadCertificationStep gives the step dialog the working
' participant, then, depending on how the dialog ends, either rebuilds mParticipant from
' mOriginalParticipant (refetched from the participant service or taken from the dialog) or keeps
' the dialog's participant and saves it through SaveRiskFactors. After a step, RefreshIcons sets
' each step's status picture from the CertHistoryControl flags and LoadRiskFactors rebinds the
' risk-factor grid and the high-risk check box. LoadImages has to run before RefreshIcons, because
' the icons read mStatusList images 0 and 1.
Imports DRALENIA.BPDS.Rules
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Utilities
Imports WIC.Windows
Imports WIC.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Participant
Imports WIC.Windows.Participant
Imports WIC.Participant.ParticipantServicesAgent
Imports WIC.ServiceAgents
Imports WIC.MailMerge


Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Public Properties"


    ''' <summary>
    ''' Working participant record read by nearly every method here; the setter only stores the
    ''' reference, so icons and the risk-factor grid change only when RefreshIcons or
    ''' LoadRiskFactors run.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)

            mParticipant = Value

        End Set
    End Property

    Public Property CloseParticipantFolder() As Boolean
        Get
            Return mCloseParticipantFolder
        End Get
        Set(ByVal Value As Boolean)

            mCloseParticipantFolder = Value

        End Set
    End Property

    Public Property ServiceSite() As WIC.Utilities.ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal Value As WIC.Utilities.ServiceSite)

            mServiceSite = Value

        End Set
    End Property

    ''' <summary>
    ''' Backed by mRemovedPendingCert; handed to each step dialog and set back to False after any
    ''' step that closes with OK.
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
    ''' Handed to the step dialog; a Demographics step that closes with OK without exiting
    ''' demographics copies the dialog's value back, and an exit-demographics OK clears it before
    ''' the certification closes.
    ''' </summary>
    Public Property InRecertification() As Boolean
        Get
            Return mInRecertification
        End Get
        Set(ByVal Value As Boolean)
            mInRecertification = Value
        End Set
    End Property

#End Region

#Region "Common Forms Events"
    ''' <summary>
    ''' Opens the Notes dialog modally when the staff member has Read access to any one of Health
    ''' Information, Notes or Risks Information; otherwise shows message 5001 with its #MSG#
    ''' placeholder filled from message 5032.
    ''' </summary>
    Public Sub ManageNotes()

        Try

            ' Or rather than OrElse, so all three permission checks run even after one succeeds;
            ' the outcome is the same either way.
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.HealthInformation) Or _
                    ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Notes) Or _
                    ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.RisksInformation)) Then

                Dim frmNotes As New Windows.Common.frmNotes
                With frmNotes

                    .Participant = Me.mParticipant
                    .CurrentApplicationAreaCode = Me.mCurrentApplicationAreaCode
                    .ShowDialog(Me)
                    ' A form shown with ShowDialog is not disposed when it closes, so the explicit
                    ' Dispose releases it once the dialog returns.
                    .Dispose()

                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5032)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                Exit Sub

            End If


        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Needs only Read access to Household Alerts; the dialog is keyed by the participant's state
    ''' WIC id and household id, so mParticipant and its Member must be set before this runs.
    ''' </summary>
    Public Sub ManageHouseholdAlerts()
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.HouseholdAlerts) Then
                Dim frmAlerts As New frmHouseholdAlerts
                With frmAlerts
                    .StateWicId = mParticipant.Member.StateWicId
                    .HouseholdId = mParticipant.Member.HouseholdId
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5031)), MsgBoxStyle.Exclamation, MessageBoxCaption)
                Exit Sub
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs one certification step in a modal frmCertificationStep and then reconciles the form's
    ''' two records: mParticipant is the working record shown on this form, and mOriginalParticipant
    ''' is the reference record that most paths refetch or take from the dialog before copying it
    ''' into mParticipant.
    ''' </summary>
    Public Sub LoadCertificationStep(ByVal certificationStep As CertificationStepTypeEnum)
        Logger.Write("CGS Link - Start - " & System.Enum.GetName(certificationStep.GetType(), certificationStep))
        ' The health-info flag is captured before anything replaces mParticipant and is written
        ' onto each replacement, so every record the form ends up holding carries the value it had
        ' when the step began.
        Dim isHealthInfoEntered As Boolean = False
        isHealthInfoEntered = mParticipant.CertHistoryControl.IsHealthInfoEntered
        Dim frmCertStep As New frmCertificationStep
        Dim updateCerthis As New CertHistoryManager

        frmCertStep.CertificationStep = certificationStep
        frmCertStep.Participant = mParticipant
        frmCertStep.Participant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered
        ' Participant receives mParticipant itself, while OrgParticipant receives the result of
        ' Copy, giving the dialog a separate object beside the one it edits.
        frmCertStep.OrgParticipant = mParticipant.Copy()
        frmCertStep.RemoveIncompleteCert = RemoveIncompleteCert
        frmCertStep.InRecertification = InRecertification
        frmCertStep.CertificationStep = certificationStep

        ' For a Child, or for an Infant whose Child record has an empty mother WIC id, the record
        ' is refetched by mOriginalParticipant's state WIC id, so mOriginalParticipant must
        ' already be set; only when the stored record now names a mother is it adopted, saved with
        ' InvokedByCGS set, shown on the form and handed to the dialog in place of the earlier
        ' one. An Infant with no Child record skips this.
        If mParticipant.WicStatus() = Common.Enums.WicStatusCode.Child OrElse (mParticipant.WicStatus() = Common.Enums.WicStatusCode.Infant AndAlso mParticipant.Child IsNot Nothing AndAlso mParticipant.Child.MotherStateWicId = "") Then
            'get the original participant record from the database                
            mOriginalParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)

            If mOriginalParticipant.Child IsNot Nothing AndAlso mOriginalParticipant.Child.MotherStateWicId <> "" Then
                mParticipant = mOriginalParticipant.Copy
                mParticipant.Member.InvokedByCGS = True
                mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                mParticipant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered
                RefreshIcons()
                LoadRiskFactors()
                frmCertStep.Participant = mParticipant
                frmCertStep.OrgParticipant = mParticipant.Copy()

            End If

        End If
        ' An OK result splits on ExitDemographics: exiting ends the certification through
        ' CloseCertification, otherwise the dialog's participant is kept and saved for the step
        ' just run; any other result drops the dialog's edits by copying mOriginalParticipant
        ' back.
        If frmCertStep.ShowDialog() = DialogResult.OK Then
            Logger.Write("CGS Link - After Ok")
            If frmCertStep.ExitDemographics Then
                If Not frmCertStep Is Nothing Then

                    ' When the dialog reports an income change, the reference record is refetched
                    ' from the participant service by its state WIC id.
                    If frmCertStep.IsIncomeChanged AndAlso Not mOriginalParticipant Is Nothing Then
                        mOriginalParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                    End If

                    ' Every branch of this test and of the termination test ends with mParticipant
                    ' copied from mOriginalParticipant; the tests only decide whether that
                    ' reference record is first replaced by a copy of the dialog's participant.
                    If frmCertStep.IsWicStatusChanged Then

                        mOriginalParticipant = frmCertStep.Participant.Copy()

                        If Not mOriginalParticipant Is Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    Else
                        If Not mOriginalParticipant Is Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    End If

                    If frmCertStep.Participant.Member.IsTerminated Then
                        mOriginalParticipant = frmCertStep.Participant.Copy()
                        If Not mOriginalParticipant Is Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If
                    Else
                        If Not mOriginalParticipant Is Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If
                    End If
                    ' For the Demographics step the reference record is refetched once more, so it
                    ' overrides anything the status or termination branches took from the dialog.
                    If frmCertStep.CertificationStep = CertificationStepTypeEnum.DemographicsEnrollment Then
                        If Not mOriginalParticipant Is Nothing Then
                            mOriginalParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                            mParticipant = mOriginalParticipant.Copy()

                        End If
                    End If

                End If
                ' Both flags are cleared before CloseCertification runs, so the close sees them as
                ' False.
                RemoveIncompleteCert = False
                InRecertification = False
                Logger.Write("CGS Link - Done")
                frmCertStep.Dispose()
                CloseCertification()
            Else
                ' Without exiting demographics, the dialog's participant object becomes the
                ' working record, and the branch for the step sets InvokedByCGS and saves it
                ' through SaveRiskFactors, keeping the returned participant as the new
                ' mParticipant.
                mParticipant = frmCertStep.Participant
                mParticipant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered

                If frmCertStep.CertificationStep = CertificationStepTypeEnum.DemographicsEnrollment Then
                    InRecertification = frmCertStep.InRecertification
                    mParticipant.Member.InvokedByCGS = True
                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                ElseIf frmCertStep.CertificationStep = CertificationStepTypeEnum.HealthInformationEnrollment Then
                    mParticipant.Member.InvokedByCGS = True

                    ' The flag only moves from False to True: a dialog reporting False leaves an
                    ' already set flag in place. Once it is set, the cert history gets a
                    ' HealthInfo entry before the save.
                    If frmCertStep.IsHealthInfoEntered = True Then
                        isHealthInfoEntered = True
                    End If
                    mParticipant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered

                    If isHealthInfoEntered Then
                        updateCerthis.UpdateCertHistory(mParticipant, CertStepType.HealthInfo, CertificationStepTypeEnum.HealthInformationEnrollment, True)
                    End If

                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                ElseIf frmCertStep.CertificationStep = CertificationStepTypeEnum.ProgramServices Then
                    mParticipant.Member.InvokedByCGS = True
                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                ElseIf frmCertStep.CertificationStep = CertificationStepTypeEnum.Issuance Then
                    mParticipant.Member.InvokedByCGS = True
                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                ElseIf frmCertStep.CertificationStep = CertificationStepTypeEnum.HouseholdContactInformationEnrollment Then
                    mParticipant.Member.InvokedByCGS = True
                    mParticipant = ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)

                End If
                ' Reapplied after the save, whose returned participant has replaced mParticipant
                ' in every saving branch.
                mParticipant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered
                RefreshIcons()
                ' The grid is rebuilt only after the Demographics, Program Services, Health
                ' Information and Household Contact steps; an Issuance step refreshes the icons
                ' but leaves the grid as it was.
                If frmCertStep.CertificationStep = CertificationStepTypeEnum.DemographicsEnrollment Or frmCertStep.CertificationStep = CertificationStepTypeEnum.ProgramServices Or frmCertStep.CertificationStep = CertificationStepTypeEnum.HealthInformationEnrollment Or frmCertStep.CertificationStep = CertificationStepTypeEnum.HouseholdContactInformationEnrollment Then
                    LoadRiskFactors()
                End If
                mIsInvokedFromEndCert = False
                frmCertStep.Dispose()
                ' Tested on the argument rather than the dialog's property; after these two steps
                ' WarnOfIneligibility runs, and when mUserSelection is then "O" the form closes
                ' and returns before mOriginalParticipant is updated or the header is set.
                If certificationStep = CertificationStepTypeEnum.DemographicsEnrollment Or certificationStep = CertificationStepTypeEnum.HealthInformationEnrollment Then
                    Dim result As Boolean
                    result = WarnOfIneligibility()
                    If mUserSelection = "O" Then
                        Me.Close()
                        Exit Sub
                    End If

                End If

                ' The saved working record becomes the new reference record, so a later cancelled
                ' step rolls back to this point rather than to an older state.
                mOriginalParticipant = mParticipant.Copy()
            End If

            RemoveIncompleteCert = False
        Else
            ' On Cancel or any other result the working record is restored from the reference
            ' record, which is taken from the dialog only when the participant ended up
            ' terminated; a Demographics step refetches it and reapplies the captured health-info
            ' flag.
            If Not frmCertStep Is Nothing Then
                If frmCertStep.IsIncomeChanged AndAlso Not mOriginalParticipant Is Nothing Then
                    mOriginalParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                End If

                If frmCertStep.Participant.Member.IsTerminated Then
                    mOriginalParticipant = frmCertStep.Participant.Copy()
                    If Not mOriginalParticipant Is Nothing Then
                        mParticipant = mOriginalParticipant.Copy()
                    End If
                Else
                    If Not mOriginalParticipant Is Nothing Then
                        mParticipant = mOriginalParticipant.Copy()
                    End If
                End If
                If frmCertStep.CertificationStep = CertificationStepTypeEnum.DemographicsEnrollment Then
                    If Not mOriginalParticipant Is Nothing Then
                        mOriginalParticipant = ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                        mParticipant = mOriginalParticipant.Copy()
                        mParticipant.CertHistoryControl.IsHealthInfoEntered = isHealthInfoEntered
                    End If
                End If
            End If
            Logger.Write("CGS Link - Done")
            frmCertStep.Dispose()
        End If

        ' Reached on every path except the ineligibility close, so the header reflects whichever
        ' record is now mParticipant.
        SetFormHeader()
    End Sub

    ''' <summary>
    ''' Dispatches a context-menu click by comparing the sender's caption with the form's caption
    ''' constants; the handlers record broken rules in mRuleBrokens, and any entries become a
    ''' FormVerificationException that HandleException shows to the user.
    ''' </summary>
    Public Sub ContextMenuEvents(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mRuleBrokens As DRALENIA.BPDS.Rules
        mRuleBrokens = New DRALENIA.BPDS.Rules
        mRuleBrokens.Clear()
        Try
            ' DirectCast raises InvalidCastException for a sender that is not a MenuItem, which
            ' the Catch below routes to HandleException; a caption matching no case does nothing
            ' and leaves the rule list empty.
            Select Case DirectCast(sender, System.Windows.Forms.MenuItem).Text
                Case Documents
                    Windows.Participant.ContextMenu.Documents_Click(mRuleBrokens, mResourceManager)
                Case Labels
                    Windows.Participant.ContextMenu.Lables_Click(mRuleBrokens, mResourceManager)
                Case Reports
                    Windows.Participant.ContextMenu.Reports_Click(mRuleBrokens, mResourceManager)
                Case ClearOnsiteList
                    Windows.Participant.ContextMenu.ClearOnsiteList_Click(mRuleBrokens, mResourceManager)
                Case ChangePassword
                    Windows.Participant.ContextMenu.ChangePassword_Click(mRuleBrokens, mResourceManager)
                Case SelectClinic
                    Windows.Participant.ContextMenu.SelectClinic_Click(mRuleBrokens, mResourceManager, True)
                Case SelectDefaultPrinters
                    Windows.Participant.ContextMenu.SelectPrinters_Click(mRuleBrokens, mResourceManager)
            End Select
            If mRuleBrokens.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mRuleBrokens)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one 24x24 ImageList shared by the three toolbars; each ImageIndex below is the
    ''' image's position in the Add order, so adding or reordering an Add shifts every button after
    ''' it. Example: image 11 is the fourth added, hence tbbSystemTools uses index 3.
    ''' </summary>
    Private Sub LoadImages()
        Dim mImageList As ImageList
        Try
            'Load all of the images for the toolbar, tree and Certification list.
            mImageList = New ImageList
            mImageList.ImageSize = New System.Drawing.Size(24, 24)
            ' Errors here are rethrown to the caller, unlike LoadRiskFactors, which reports them
            ' itself.
            Me.Icon = mResourceManager.GetIcon(4149)
            With mImageList
                .Images.Add(mResourceManager.GetImage(20))
                .Images.Add(mResourceManager.GetImage(13))
                .Images.Add(mResourceManager.GetImage(9))
                .Images.Add(mResourceManager.GetImage(11))
                .Images.Add(mResourceManager.GetImage(29))
                .Images.Add(mResourceManager.GetImage(30))
                .Images.Add(mResourceManager.GetImage(31))
                .Images.Add(mResourceManager.GetImage(95))
                .Images.Add(mResourceManager.GetImage(96))
            End With

            tbCommon.ImageList = mImageList
            tbbSearch.ImageIndex = 0
            tbbWaitingList.ImageIndex = 1
            tbbPrint.ImageIndex = 2
            tbbSystemTools.ImageIndex = 3
            tbCertGuidedScript.ImageList = mImageList
            tbbReviewCertforErrors.ImageIndex = 4
            tbbEndCertificationProcess.ImageIndex = 5
            tbbClose.ImageIndex = 6
            tbManage.ImageList = mImageList
            tbbManageAlerts.ImageIndex = 7
            tbbManageNotes.ImageIndex = 8

            ' RefreshIcons treats index 0 as a step not yet entered and index 1 as a step entered,
            ' so these two Adds must stay in this order.
            mStatusList.ImageSize = New System.Drawing.Size(24, 24)
            With mStatusList.Images
                .Add(mResourceManager.GetImage(33))
                .Add(mResourceManager.GetImage(32))
            End With

            ' Every step picture starts on image 0 until RefreshIcons runs; picIssueChecks keeps
            ' this image, since RefreshIcons does not change it.
            picDemographics.Image = mStatusList.Images(0)
            picHealthInformation.Image = mStatusList.Images(0)
            picHWB.Image = mStatusList.Images(0)
            picImmunization.Image = mStatusList.Images(0)
            picDietIntake.Image = mStatusList.Images(0)
            picRiskfactors.Image = mStatusList.Images(0)
            picReferrals.Image = mStatusList.Images(0)
            picNutritionEducation.Image = mStatusList.Images(0)
            picFoodPrescription.Image = mStatusList.Images(0)
            picSoapNote.Image = mStatusList.Images(0)
            picCPAFollowup.Image = mStatusList.Images(0)
            picIssueChecks.Image = mStatusList.Images(0)
            picEBTHouseholdDemo.Image = mStatusList.Images(0)

        Catch ex As Exception

            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Assigns the form's tooltip constants to the toolbar buttons; buttons not listed keep
    ''' whatever tooltip they already had.
    ''' </summary>
    Private Sub SetToolTip()
        tbbSearch.ToolTipText = SearchToolText
        tbbWaitingList.ToolTipText = WaitingListToolText
        tbbSystemOutputs.ToolTipText = OutputsToolText
        tbbSystemTools.ToolTipText = SystemToolsToolText
        tbbReviewCertforErrors.ToolTipText = ReviewCertificationToolText
        tbbEndCertificationProcess.ToolTipText = EndCertificationToolText
        tbbClose.ToolTipText = CloseCertificationToolText
    End Sub
    ''' <summary>
    ''' Maps each CertHistoryControl flag to image 1 when entered and image 0 otherwise;
    ''' mParticipant must not be Nothing, and when CertHistoryControl is Nothing no picture changes,
    ''' so the icons keep their last state.
    ''' </summary>
    Private Sub RefreshIcons()
        If Not mParticipant.CertHistoryControl Is Nothing Then
            If mParticipant.CertHistoryControl.IsDemographicsEntered Then
                picDemographics.Image = mStatusList.Images(1)
            Else
                picDemographics.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsHealthInfoEntered Then
                picHealthInformation.Image = mStatusList.Images(1)
            Else
                picHealthInformation.Image = mStatusList.Images(0)
            End If
            ' When blood work is required, the height/weight/blood icon counts as entered only for
            ' blood work; otherwise any of the combined, height-and-weight or blood-work flags is
            ' enough. Example: height and weight entered with no blood work shows image 1 only
            ' when IsBloodWorkRequiredForCGS returns False.
            If IsBloodWorkRequiredForCGS() Then
                If mParticipant.CertHistoryControl.IsBloodWorkEntered Then
                    picHWB.Image = mStatusList.Images(1)
                Else
                    picHWB.Image = mStatusList.Images(0)
                End If

            Else
                If mParticipant.CertHistoryControl.IsHeightWeightBloodEntered() Or mParticipant.CertHistoryControl.IsHeightWeightEntered Or mParticipant.CertHistoryControl.IsBloodWorkEntered Then
                    picHWB.Image = mStatusList.Images(1)
                Else
                    picHWB.Image = mStatusList.Images(0)
                End If
            End If
            If mParticipant.CertHistoryControl.IsImmunizationEntered Then
                picImmunization.Image = mStatusList.Images(1)
            Else
                picImmunization.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsNutritionAssessmentEntered Then
                picDietIntake.Image = mStatusList.Images(1)
            Else
                picDietIntake.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsRiskFactorsEntered Then
                picRiskfactors.Image = mStatusList.Images(1)
            Else
                picRiskfactors.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsReferralsOtherProgramsEntered Then
                picReferrals.Image = mStatusList.Images(1)
            Else
                picReferrals.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsNutritionEducationEntered Then
                picNutritionEducation.Image = mStatusList.Images(1)
            Else
                picNutritionEducation.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsFoodPrescriptionEntered Then
                picFoodPrescription.Image = mStatusList.Images(1)
            Else
                picFoodPrescription.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsSOAPNotesEntered Then
                picSoapNote.Image = mStatusList.Images(1)
            Else
                picSoapNote.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsCPAFollowUpEntered Then
                picCPAFollowup.Image = mStatusList.Images(1)
            Else
                picCPAFollowup.Image = mStatusList.Images(0)
            End If
            If mParticipant.CertHistoryControl.IsEBTHouseholdDemographicsEntered Then
                picEBTHouseholdDemo.Image = mStatusList.Images(1)
            Else
                picEBTHouseholdDemo.Image = mStatusList.Images(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the Member is flagged high-risk, otherwise when any certification risk
    ''' factor is; a Nothing Member or risk-factor list counts as not high-risk, and the loop stops
    ''' at the first high-risk factor found.
    ''' </summary>
    Private Function IsHighRisk() As Boolean
        ' Check for High Risk Factor
        Dim mHighRisk As Boolean = False
        Dim mWicRiskFactor As WIC.Participant.RiskFactor
        If Not Me.Participant.Member Is Nothing Then
            If Me.Participant.Member.IsHighRisk Then
                mHighRisk = True
                ' return High Risk to calling procedure
            End If
        End If
        ' if high-risk comes in Member, don't need to check RiskFactors
        If Not mHighRisk Then
            If Not Me.Participant.CertificationRiskFactors Is Nothing Then
                For Each mWicRiskFactor In Me.Participant.CertificationRiskFactors
                    ' Check for High Risk Factor
                    If mWicRiskFactor.IsHighRisk Then
                        mHighRisk = True
                        ' return High Risk to calling procedure and exit the search now
                        Exit For
                    End If
                Next
            End If
        End If

        Return mHighRisk
    End Function
    ''' <summary>
    ''' Builds the grid's list from the mRiskFactorReferences entries that intersect the
    ''' participant's certification risk factors, keeping one entry per combination of risk factor
    ''' id, WIC status, age category and both breastfeeding amounts, then binds it and sets
    ''' chkHighRisk. When CertificationRiskFactors is Nothing the grid and check box stay as they
    ''' were; errors are shown through HandleException rather than rethrown.
    ''' </summary>
    Private Sub LoadRiskFactors()
        Dim dFil As New DRALENIA.BPDS.DataAccess.Filters
        Dim newFil As DRALENIA.BPDS.DataAccess.Filters

        Dim newWicRiskFactor As WIC.Participant.RiskFactorReference
        Dim wrfas As WIC.Participant.RiskFactorReferences
        Dim mReturnedWicRiskFactors As WIC.Participant.RiskFactorReferences
        Dim mPendingRiskFactorReferences As WIC.Participant.RiskFactorReferences
        Dim mLocalVRiskFactorReferencesComposite As LocalCache.LocalReferenceData

        Try

            wrfas = New WIC.Participant.RiskFactorReferences

            ' already loaded for approved in the begining and pending will load while adding any context menu items
            If Not mRiskFactorReferences Is Nothing AndAlso mRiskFactorReferences.Count > 0 Then
                Call LoadRiskFactorReferences()
            End If
            If Me.mParticipant.CertificationRiskFactors IsNot Nothing Then
                mReturnedWicRiskFactors = mRiskFactorReferences.GetIntersection(Me.mParticipant.CertificationRiskFactors, True, True)

                ' When VenaContacts has entries, risk-factor references are read from the local
                ' cache and the contacts are sorted newest first by ContactDate.
                If Me.mParticipant.VenaContacts IsNot Nothing AndAlso Me.mParticipant.VenaContacts.Count > 0 Then
                    mPendingRiskFactorReferences = New WIC.Participant.RiskFactorReferences()
                    mLocalVRiskFactorReferencesComposite = New WIC.LocalCache.LocalReferenceData()
                    mLocalVRiskFactorReferencesComposite.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReference, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings, mPendingRiskFactorReferences, Nothing, False)
                    Me.mParticipant.VenaContacts.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                End If
                For Each newWicRiskFactor In mReturnedWicRiskFactors
                    ' add only if it is not already in the list
                    newFil = New DRALENIA.BPDS.DataAccess.Filters
                    ' Five equality filters joined with And make up the duplicate test, so two
                    ' references that match on all five fields count as one even if other fields
                    ' differ. Example: two references with the same code and WIC status but
                    ' different AgeCategoryCode are both added.
                    newFil.Add(New DRALENIA.BPDS.DataAccess.Filter(RiskFactorIdColumn, DRALENIA.BPDS.DataAccess.OperatorType.Equal, newWicRiskFactor.RiskFactorCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    newFil.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, newWicRiskFactor.WicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    newFil.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, newWicRiskFactor.AgeCategoryCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    newFil.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding", DRALENIA.BPDS.DataAccess.OperatorType.Equal, newWicRiskFactor.AmountBreastfeeding), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    newFil.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding2", DRALENIA.BPDS.DataAccess.OperatorType.Equal, newWicRiskFactor.AmountBreastfeeding2), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    If Not wrfas.Contains(newFil) Then
                        wrfas.Add(newWicRiskFactor)
                    End If

                Next
                ' The filtered list replaces the grid's data source on each call rather than being
                ' merged into earlier results.
                SetDataGridTableStyle(wrfas)

                If (IsHighRisk()) Then chkHighRisk.Checked = True Else chkHighRisk.Checked = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            dFil = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The table style is created once and kept in mDataGridTableStyle, so later calls only sort
    ''' and rebind; the grid applies it only to a source whose mapping name equals the MappingName
    ''' set here.
    ''' </summary>
    Private Sub SetDataGridTableStyle(ByVal riskFactorReferences As WIC.Participant.RiskFactorReferences)

        If mDataGridTableStyle Is Nothing Then

            mDataGridTableStyle = New DataGridTableStyle
            With mDataGridTableStyle

                .RowHeadersVisible = False
                .MappingName = "RiskFactorReferences"
                GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, RiskFactorIdColumn, RiskFactorIdHeaderText, RiskFactorIdWidth, "", HorizontalAlignment.Left, False)

                ' Moved next item to be adjacent to Risk Factor Id
                ' to conform to Windows Web App view.
                GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, "IsHighRiskChar", "High Risk", RiskFactorIdWidth, "", HorizontalAlignment.Center, False)

                GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, "Description", "Description", RiskFactorDescriptionWidth, "", HorizontalAlignment.Left, False)
                dgRiskFactors.TableStyles.Add(mDataGridTableStyle)
            End With

        End If
        ' Sort the data by RiskFactorCode ascending

        If Not riskFactorReferences Is Nothing AndAlso riskFactorReferences.Count > 0 Then
            ' GetPropertyName yields the RiskFactorCode property name from the lambda, so the sort
            ' key follows the property; sorting is skipped for a Nothing or empty list.
            riskFactorReferences.Sort(Common.Utilities.GetPropertyName(Function() riskFactorReferences(0).RiskFactorCode), DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        End If

        ' Clearing DataSource first makes the grid rebind even when the same list object is
        ' assigned again.
        dgRiskFactors.DataSource = Nothing
        dgRiskFactors.AllowSorting = True
        dgRiskFactors.DataSource = riskFactorReferences
    End Sub

    ''' <summary>
    ''' Requires Create access to Demographics Information; after the step, the immunization link
    ''' and menu item are enabled only for an Infant or Child certification and left unchanged when
    ''' Certification is Nothing.
    ''' </summary>
    Private Sub OpenDemographics()
        Try

            'Check the Permissions for the Demographics information.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.DemographicsInformation) Then
                LoadCertificationStep(CertificationStepTypeEnum.DemographicsEnrollment)

                If Not Me.Participant.Certification Is Nothing Then

                    If Me.Participant.Certification.WicStatusCode = WicStatusCode.Infant Or Me.Participant.Certification.WicStatusCode = WicStatusCode.Child Then
                        lnkImmunizations.Enabled = True
                        miImmunizations.Enabled = True
                    Else
                        lnkImmunizations.Enabled = False
                        miImmunizations.Enabled = False
                    End If
                End If

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", NoPermissionForDemographics), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


#End Region

End Class
