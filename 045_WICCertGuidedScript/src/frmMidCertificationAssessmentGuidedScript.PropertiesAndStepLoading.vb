' Runs the midpoint certification guided-script form's step workflow: participant state,
' permission-checked entry to the notes, alerts and certification-step dialogs, completion icons
' and the risk factor grid. The OpenDemographics and OpenHealthInformation entry points check a
' permission and then call LoadCertificationStep. That method shows frmCertificationStep and then
' reconciles the working participant, mParticipant, with the baseline, mOriginalParticipant. It
' saves changed risk factors, then redraws the step icons with RefreshIcons and the grid through
' LoadRiskFactors and SetDataGridTableStyle. RefreshIcons needs the two status images that
' LoadImages puts in mStatusList; index 0 marks a step not entered and index 1 marks an entered
' step.
#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms.Printing
Imports DRALENIA.BPDS
Imports System.Drawing.Printing
Imports System.Text
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.MailMerge
Imports WIC.Common.Enums
Imports WIC.Participant
Imports WIC.Shared
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Windows.Forms.XPTheme
Imports WIC.Reporting
Imports System.Drawing
Imports WIC.Windows.Participant
Imports WIC.ServiceAgents
Imports WIC.Participant.Mapping
Imports WIC.Participant.BusinessEvents
Imports WIC.Recipient.Mapping
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Calendar
Imports WIC.FoodInstruments
Imports WIC.Charting
Imports System.ComponentModel
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Linq.Expressions
Imports System.Linq
Imports WIC.Common.Utilities

#End Region

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Managed Controls "


#End Region
#Region " Properties "

    ''' <summary>
    ''' Working participant that the step dialogs edit. LoadCertificationStep often replaces the
    ''' field with a new copy, so a reference read earlier may no longer be the object the form
    ''' holds.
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
        Set(ByVal value As WIC.Utilities.ServiceSite)
            mServiceSite = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by mRemovedPendingCert. It is handed to each step dialog and reset to False whenever
    ''' a step dialog closes with OK.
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
    ''' Handed to each step dialog. After an OK close on Demographics or RiskFactors it takes the
    ''' dialog's value back, and it is cleared when the dialog exits demographics.
    ''' </summary>
    Public Property InRecertification() As Boolean
        Get
            Return mInRecertification
        End Get
        Set(ByVal value As Boolean)
            mInRecertification = value
        End Set
    End Property

#End Region
#Region " Methods "

    ''' <summary>
    ''' Opens the notes dialog modally for mParticipant when the staff member has Edit on any one of
    ''' three note features. Plain Or evaluates all three permission checks. The dialog is disposed
    ''' as soon as it closes.
    ''' </summary>
    Public Sub ManageNotes()

        Try

            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Participant_MaintainNotes) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Participant_ViewNotes) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Participant_MaintainSensitiveInfoInNotes)) Then

                With New frmNotes
                    .Participant = mParticipant
                    .CurrentApplicationAreaCode = mCurrentApplicationAreaCode
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                ' The denial text is resource string 5001D with its #MSG# placeholder replaced by
                ' resource string 5032D.
                MsgBox(mResourceManager.GetString(5001D) _
                .Replace("#MSG#", mResourceManager.GetString(5032D) _
                                                                       ), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the household alerts dialog keyed by the member's StateWicId and HouseholdId, so
    ''' mParticipant and its Member must be set before the call. Any exception is rethrown to the
    ''' caller rather than handled here.
    ''' </summary>
    Public Sub ManageHouseholdAlerts()
        Try
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Participant_MaintainHouseholdAlert)) Then
                Dim householdAlertFormInstance As New frmHouseholdAlerts
                With householdAlertFormInstance
                    .StateWicId = mParticipant.Member.StateWicId
                    .HouseholdId = mParticipant.Member.HouseholdId
                    .ShowDialog(Me)
                    .Dispose()
                End With
            Else
                ' Same denial pattern as ManageNotes, with resource string 5031D filling the #MSG#
                ' placeholder.
                MsgBox(mResourceManager.GetString(5001D) _
                .Replace("#MSG#", mResourceManager.GetString(5031D) _
                                                                       ), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows one certification step dialog and then rebuilds the form's participant state from how
    ''' it closed. OK with ExitDemographics reloads state and closes the certification. OK otherwise
    ''' adopts the edits and saves changed risk factors. Cancel reverts mParticipant to the baseline
    ''' unless the participant was terminated. SetFormHeader runs on every path.
    ''' </summary>
    Public Sub LoadCertificationStep(ByVal certificationStep As WIC.Participant.CertificationStepTypeEnum)

        WIC.Common.Logger.Write("CGS Link - Start - " & [Enum].GetName(certificationStep.GetType(), certificationStep))
        ' A child is refetched from the service by StateWicId before the dialog opens. The fresh
        ' record is adopted only if it carries Child data. Otherwise mOriginalParticipant is still
        ' replaced by the fetch, but mParticipant stays as it was.
        If mParticipant.WicStatus() = WIC.Common.Enums.WicStatusCode.Child Then

            mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
            If mOriginalParticipant.Child IsNot Nothing Then
                mParticipant = mOriginalParticipant.Copy
                ' Changed risk factors are saved with InvokedByCGS off. The flag is turned back on
                ' for the participant object the save returns, which replaces mParticipant.
                If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                    mParticipant.Member.InvokedByCGS = False
                    mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                    mParticipant.Member.InvokedByCGS = True
                End If
                RefreshIcons()
                LoadRiskFactors()
            End If
        ElseIf mParticipant.WicStatus() = WIC.Common.Enums.WicStatusCode.Infant Then

            ' An infant whose mother link is empty is refetched, and the record is adopted only if
            ' the server now has a mother StateWicId. For example, local "" with server non-empty
            ' means it is copied in. If the server value is still "", mParticipant is kept.
            If mParticipant.Child IsNot Nothing AndAlso mParticipant.Child.MotherStateWicId = "" Then

                mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                If mOriginalParticipant.Child IsNot Nothing AndAlso mOriginalParticipant.Child.MotherStateWicId <> "" Then
                    mParticipant = mOriginalParticipant.Copy
                    If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                        mParticipant.Member.InvokedByCGS = False
                        mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                        mParticipant.Member.InvokedByCGS = True
                    End If
                    RefreshIcons()
                    LoadRiskFactors()
                End If
            End If
        End If
        ' OrgParticipant is a separate copy made before editing, so the dialog has an unedited
        ' snapshot beside the participant it changes.
        With New frmCertificationStep
            .Participant = mParticipant
            .OrgParticipant = mParticipant.Copy
            .RemoveIncompleteCert = RemoveIncompleteCert
            .InRecertification = InRecertification
            .CertificationStep = certificationStep

            If (.ShowDialog() = DialogResult.OK) Then
                WIC.Common.Logger.Write("CGS Link - After Ok")

                ' Exit path. The steps run in order and later steps override earlier ones. An
                ' income change refetches the baseline; a WIC status change or termination
                ' replaces it with the dialog's participant. A Health step refetches it once more.
                ' In every branch mParticipant ends as a copy of the final baseline when one
                ' exists.
                If .ExitDemographics Then
                    If .IsIncomeChanged AndAlso mOriginalParticipant IsNot Nothing Then
                        mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                    End If
                    If .IsWicStatusChanged Then
                        mOriginalParticipant = .Participant.Copy()
                        If mOriginalParticipant IsNot Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If
                    Else
                        If mOriginalParticipant IsNot Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    End If
                    If .Participant.Member.IsTerminated Then
                        mOriginalParticipant = .Participant.Copy()
                        If mOriginalParticipant IsNot Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    Else
                        If mOriginalParticipant IsNot Nothing Then
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    End If

                    If .CertificationStep = CertificationStepTypeEnum.Health Then
                        If mOriginalParticipant IsNot Nothing Then
                            mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                            mParticipant = mOriginalParticipant.Copy()
                        End If

                    End If

                    ' The dialog is disposed before CloseCertification, and both flags are cleared
                    ' so no pending-cert or recertification state carries over.
                    RemoveIncompleteCert = False
                    InRecertification = False
                    WIC.Common.Logger.Write("CGS Link - Done")
                    .Dispose()
                    CloseCertification()
                Else
                    ' Without ExitDemographics, the dialog's participant object itself becomes the
                    ' working participant, with no copy made.
                    mParticipant = .Participant

                    ' Only Demographics, RiskFactors, Health, Referrals and NutritionEducation
                    ' save changed risk factors, each with the InvokedByCGS off/on wrap. Other
                    ' steps skip the save. Only Demographics and RiskFactors take
                    ' InRecertification back from the dialog.
                    If (.CertificationStep = CertificationStepTypeEnum.Demographics Or .CertificationStep = CertificationStepTypeEnum.RiskFactors) Then
                        InRecertification = .InRecertification
                        If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                            mParticipant.Member.InvokedByCGS = False
                            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                            mParticipant.Member.InvokedByCGS = True
                        End If
                    ElseIf (.CertificationStep = CertificationStepTypeEnum.Health) Then

                        If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                            mParticipant.Member.InvokedByCGS = False
                            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                            mParticipant.Member.InvokedByCGS = True
                        End If
                    ElseIf (.CertificationStep = CertificationStepTypeEnum.Referrals) Then
                        If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                            mParticipant.Member.InvokedByCGS = False
                            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                            mParticipant.Member.InvokedByCGS = True
                        End If

                    ElseIf .CertificationStep = CertificationStepTypeEnum.NutritionEducation Then
                        If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) Then
                            mParticipant.Member.InvokedByCGS = False
                            mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
                            mParticipant.Member.InvokedByCGS = True
                        End If
                    End If

                    ' Icons refresh after every step. The risk factor grid reloads only for
                    ' Demographics, RiskFactors, Health and Referrals, so NutritionEducation saves
                    ' without redrawing the grid.
                    RefreshIcons()
                    If (.CertificationStep = CertificationStepTypeEnum.Demographics Or .CertificationStep = CertificationStepTypeEnum.RiskFactors Or .CertificationStep = CertificationStepTypeEnum.Health Or .CertificationStep = CertificationStepTypeEnum.Referrals) Then
                        LoadRiskFactors()
                    End If
                    mIsInvokedFromEndCert = False
                    ' This check uses the method's certificationStep argument rather than the
                    ' dialog's property. After the ineligibility warning, an mUserSelection of "O"
                    ' closes this whole form.
                    If (certificationStep = CertificationStepTypeEnum.Demographics Or certificationStep = CertificationStepTypeEnum.Health) Then
                        Dim IsEligible As Boolean = WarnOfIneligibility()
                        If mUserSelection = "O" Then
                            Me.Close()
                        End If
                    End If
                    ' The accepted participant becomes the new baseline, so a later Cancel reverts
                    ' to this point rather than to the state before this step.
                    mOriginalParticipant = mParticipant.Copy()
                    .Dispose()
                End If
                RemoveIncompleteCert = False
            Else
                ' Cancel path. It uses the same income, termination and Health reconciliation as
                ' the exit path but has no WIC status check. It leaves RemoveIncompleteCert and
                ' InRecertification unchanged and does not close the certification, so unsaved
                ' dialog edits are dropped.
                If .IsIncomeChanged AndAlso mOriginalParticipant IsNot Nothing Then
                    mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                End If
                If .Participant.Member.IsTerminated Then
                    mOriginalParticipant = .Participant.Copy()
                    If mOriginalParticipant IsNot Nothing Then
                        mParticipant = mOriginalParticipant.Copy()
                    End If

                Else
                    If mOriginalParticipant IsNot Nothing Then
                        mParticipant = mOriginalParticipant.Copy()
                    End If

                End If

                If .CertificationStep = CertificationStepTypeEnum.Health Then
                    If mOriginalParticipant IsNot Nothing Then
                        mOriginalParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mOriginalParticipant.Member.StateWicId)
                        mParticipant = mOriginalParticipant.Copy()
                    End If

                End If
                WIC.Common.Logger.Write("CGS Link - Done")
                .Dispose()
            End If

            ' Runs after every outcome, including after CloseCertification, so the header reflects
            ' whichever participant ended up in mParticipant.
            SetFormHeader()
        End With

    End Sub

    ''' <summary>
    ''' Dispatches a context-menu click by comparing the MenuItem's caption text to the caption
    ''' constants, so the constants must match the menu text exactly. A sender that is not a
    ''' MenuItem throws InvalidCastException, which the Catch handles.
    ''' </summary>
    Public Sub ContextMenuEvents(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim validationRules As Rules

        validationRules = New Rules
        validationRules.Clear()

        Try

            Select Case DirectCast(sender, System.Windows.Forms.MenuItem).Text

                Case Documents
                    ' Each shared handler may append rules to validationRules. A caption matching
                    ' no case does nothing and adds no rules.
                    WIC.Windows.Participant.ContextMenu.Documents_Click(validationRules, mResourceManager)

                Case Labels
                    WIC.Windows.Participant.ContextMenu.Lables_Click(validationRules, mResourceManager)

                Case Reports
                    WIC.Windows.Participant.ContextMenu.Reports_Click(validationRules, mResourceManager)

                Case ClearOnsiteList
                    WIC.Windows.Participant.ContextMenu.ClearOnsiteList_Click(validationRules, mResourceManager)

                Case ChangePassword
                    WIC.Windows.Participant.ContextMenu.ChangePassword_Click(validationRules, mResourceManager)

                Case SelectClinic
                    WIC.Windows.Participant.ContextMenu.SelectClinic_Click(validationRules, mResourceManager, True)

                Case SelectDefaultPrinters
                    WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(validationRules, mResourceManager)

            End Select

            ' Any collected rule is turned into a FormVerificationException that the same Catch
            ' immediately passes to HandleException, which shows it under MessageBoxCaption.
            If validationRules.Count > 0 Then
                Throw New FormVerificationException(validationRules)
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try


    End Sub

    Private Sub LoadImages()
        Try
            ' One 24x24 list is shared by both toolbars, so button ImageIndex values refer to
            ' positions in the order of the Add calls below.
            Dim tempImageList As New ImageList

            With tempImageList
                .ImageSize = New Size(24, 24)
            End With

            'Set Form Icon.
            Me.Icon = mResourceManager.GetIcon(4197D)

            'Load the Images for the Toolbar
            With tempImageList
                ' Order matters: index 5 is resource image 30D (end certification), 6 is 31D
                ' (close), 7 is 95D (alerts) and 8 is 96D (notes). Inserting or removing an
                ' earlier image shifts every index after it.
                .Images.Add(mResourceManager.GetImage(20D))
                .Images.Add(mResourceManager.GetImage(13D))
                .Images.Add(mResourceManager.GetImage(9D))
                .Images.Add(mResourceManager.GetImage(11D))
                .Images.Add(mResourceManager.GetImage(29D))
                .Images.Add(mResourceManager.GetImage(30D))
                .Images.Add(mResourceManager.GetImage(31D))
                .Images.Add(mResourceManager.GetImage(95D))
                .Images.Add(mResourceManager.GetImage(96D))


            End With
            tbCertGuidedScript.ImageList = tempImageList
            tbbEndCertificationProcess.ImageIndex = 5
            tbbClose.ImageIndex = 6

            tbManage.ImageList = tempImageList

            tbbManageAlerts.ImageIndex = 7
            tbbManageNotes.ImageIndex = 8

            'status image
            With mStatusList
                .ImageSize = New Size(24, 24)
            End With

            With mStatusList.Images
                .Add(mResourceManager.GetImage(33D))
                .Add(mResourceManager.GetImage(106D))

            End With


            ' Every step starts with the index 0 image until RefreshIcons finds its section
            ' entered.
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
            picEBTHouseholdDemo.Image = mStatusList.Images(0)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub SetToolTip()
        tbbEndCertificationProcess.ToolTipText = EndCertificationToolText
        tbbClose.ToolTipText = CloseCertificationToolText

    End Sub
    ''' <summary>
    ''' Sets each step's picture from the participant's CertHistoryControl flags. When
    ''' CertHistoryControl is Nothing, no picture is touched and the icons keep their previous
    ''' images.
    ''' </summary>
    Private Sub RefreshIcons()

        'refresh check mark if section has been entered
        If mParticipant.CertHistoryControl IsNot Nothing Then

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

            ' When blood work is required for the assessment, only IsBloodWorkEntered counts.
            ' Otherwise any of the three height/weight/blood flags does. For example, height and
            ' weight entered without blood work shows entered only if blood work is not required.
            If IsBloodWorkRequiredForMCA() Then
                If mParticipant.CertHistoryControl.IsBloodWorkEntered Then
                    picHWB.Image = mStatusList.Images(1)
                Else
                    picHWB.Image = mStatusList.Images(0)
                End If

            Else
                If mParticipant.CertHistoryControl.IsHeightWeightBloodEntered Or mParticipant.CertHistoryControl.IsHeightWeightEntered Or mParticipant.CertHistoryControl.IsBloodWorkEntered Then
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
    ''' A participant is high risk if the member is flagged or any certification risk factor is. The
    ''' loop stops at the first flagged factor. A Nothing Participant throws rather than returning
    ''' False.
    ''' </summary>
    Private Function IsHighRisk() As Boolean

        Dim bHighRisk As Boolean = False


        If Not Participant.Member Is Nothing Then
            If Participant.Member.IsHighRisk Then
                bHighRisk = True
            End If
        End If

        If Not bHighRisk Then
            If Not Participant.CertificationRiskFactors Is Nothing Then
                For Each mRiskFactorReference As WIC.Participant.RiskFactor In Participant.CertificationRiskFactors
                    If mRiskFactorReference.IsHighRisk Then
                        bHighRisk = True
                        Exit For
                    End If
                Next
            End If
        End If
        Return bHighRisk

    End Function


    ''' <summary>
    ''' Rebuilds the risk factor grid and the High Risk checkbox. If CertificationRiskFactors is
    ''' Nothing, both keep their previous contents. Exceptions are shown through HandleException
    ''' with the form's title rather than propagated.
    ''' </summary>
    Private Sub LoadRiskFactors()
        Dim MinusFilters As Filters = New Filters
        Try
            Dim tempRiskFactorsRefCert As New WIC.Participant.RiskFactorReferences
            Dim tempRiskFactorsRef As WIC.Participant.RiskFactorReferences
            Dim riskFactorFilters As Filters
            'Get list of Risk Factors for Certification
            If mParticipant.CertificationRiskFactors IsNot Nothing Then
                ' Keeps only the reference entries matching the participant's certification risk
                ' factors. The intersection is the source list for the de-duplication loop below.
                tempRiskFactorsRef = CType(mRiskFactorReferences.GetIntersection(mParticipant.CertificationRiskFactors, True, True), WIC.Participant.RiskFactorReferences)

                If mParticipant.VenaContacts IsNot Nothing Then
                    If mParticipant.VenaContacts.Count > 0 Then

                        Dim mVenaRFCodes As New WIC.Participant.RiskFactorReferences
                        Dim mLocalReferenceLookup As New LocalReferenceData

                        ' Risk factor reference data is loaded into a local collection. The
                        ' participant's VenaContacts are then sorted newest ContactDate first, in
                        ' place, so the new order stays on mParticipant.
                        Call mLocalReferenceLookup.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), mVenaRFCodes, Nothing, False)
                        mParticipant.VenaContacts.Sort("ContactDate", SortDirection.Descending)

                    End If
                End If
                'now load the risk factor grid
                For Each tempRiskFactorRef As WIC.Participant.RiskFactorReference In tempRiskFactorsRef
                    ' The filter matches on five fields: risk factor code, WIC status, age
                    ' category and both breastfeeding amounts. Entries equal on all five but
                    ' different in any other field collapse to the first one seen.
                    riskFactorFilters = New Filters
                    riskFactorFilters.Add(New Filter(RiskFactorIdColumn, OperatorType.Equal, tempRiskFactorRef.RiskFactorCode), ComparerType.And_)
                    riskFactorFilters.Add(New Filter("WicStatusCode", OperatorType.Equal, tempRiskFactorRef.WicStatusCode), ComparerType.And_)
                    riskFactorFilters.Add(New Filter("AgeCategoryCode", OperatorType.Equal, tempRiskFactorRef.AgeCategoryCode), ComparerType.And_)
                    riskFactorFilters.Add(New Filter("AmountBreastfeeding", OperatorType.Equal, tempRiskFactorRef.AmountBreastfeeding), ComparerType.And_)
                    riskFactorFilters.Add(New Filter("AmountBreastfeeding2", OperatorType.Equal, tempRiskFactorRef.AmountBreastfeeding2), ComparerType.And_)

                    'Add only one copy of risk factor to dataset, even if more than one risk level/age category
                    If Not tempRiskFactorsRefCert.Contains(riskFactorFilters) Then
                        tempRiskFactorsRefCert.Add(tempRiskFactorRef)
                    End If

                Next

                'BZ#7465
                SetDataGridTableStyle(tempRiskFactorsRefCert)


                If IsHighRisk() Then
                    chkHighRisk.Checked = True
                Else
                    chkHighRisk.Checked = False
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            MinusFilters = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid's table style once and reuses it on later calls. MappingName must equal the
    ''' bound collection's type name, "RiskFactorReferences", or the DataGrid ignores the style and
    ''' shows default columns.
    ''' </summary>
    Private Sub SetDataGridTableStyle(ByVal riskFactorReferences As WIC.Participant.RiskFactorReferences)

        If mDataGridTableStyle Is Nothing Then
            mDataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
            mDataGridTableStyle.RowHeadersVisible = False

            ' Name of the class in the CollectionClasses.vb that is used in the dg 
            mDataGridTableStyle.MappingName = "RiskFactorReferences"

            'table style for riskFactorReferences
            GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, RiskFactorIdColumn, RiskFactorIdHeaderText, RiskFactorIdWidth, "", HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, IsHighRiskColumn, "High Risk", RiskFactorIdWidth, "", HorizontalAlignment.Center)
            GuiUtils.AddColumnToTableStyle(mDataGridTableStyle, "Description", "Description", RiskFactorDescriptionWidth, "", HorizontalAlignment.Left)

            'Add the datagrid table styles display grid
            dgRiskFactors.TableStyles.Add(mDataGridTableStyle)
        End If

        ' The list is sorted in place by the RiskFactorCode property, with the name taken from the
        ' lambda. An empty or Nothing list is bound unsorted.
        If Not (riskFactorReferences Is Nothing OrElse riskFactorReferences.Count <= 0) Then
            Dim riskFactorReferencePropertyName As String = GetPropertyName(
                                            Function() riskFactorReferences(0).RiskFactorCode)
            riskFactorReferences.Sort(riskFactorReferencePropertyName, SortDirection.Ascending)
        End If

        ' Clearing the binding before assigning makes the grid bind afresh even when it is handed
        ' the same collection instance again.
        dgRiskFactors.DataSource = Nothing
        dgRiskFactors.AllowSorting = True


        dgRiskFactors.DataSource = riskFactorReferences

    End Sub
    ''' <summary>
    ''' Needs Execute on the demographics checklist. After the step, immunization links are enabled
    ''' only when the certification's WicStatusCode equals the string form of Infant or Child. If
    ''' Certification is Nothing, their enabled state is left as it was.
    ''' </summary>
    Private Sub OpenDemographics()
        Try
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Execute, FeatureTypeEnum.Checklist_Demographics)) Then
                LoadCertificationStep(CertificationStepTypeEnum.Demographics)
                If Not mParticipant.Certification Is Nothing Then
                    If mParticipant.Certification.WicStatusCode = CType(WicStatusCode.Infant, String) Or mParticipant.Certification.WicStatusCode = CType(WicStatusCode.Child, String) Then
                        lnkImmunizations.Enabled = True
                        miImmunizations.Enabled = True
                    Else
                        lnkImmunizations.Enabled = False
                        miImmunizations.Enabled = False
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForDemographics), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Needs Execute on health information. Exceptions from the step dialog or the reconciliation
    ''' are shown through HandleException with the form's title.
    ''' </summary>
    Private Sub OpenHealthInformation()
        Try
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Execute, FeatureTypeEnum.Health_Information)) Then
                LoadCertificationStep(CertificationStepTypeEnum.Health)
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionForHealthInfo), MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


#End Region

End Class
