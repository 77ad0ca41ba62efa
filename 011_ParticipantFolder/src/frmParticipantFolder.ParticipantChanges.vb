#Region " Imports "

Imports System.Reflection

Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Participant
Imports WIC.Common
Imports WIC.Security
Imports WIC.[Shared].Security
Imports WIC.LocalCache


#End Region

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Level Variables "

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Removal is refused without permission, without a saved assessment, when it was never
    ''' started, or when it is already completed. Only an explicit Yes changes anything.
    ''' </summary>
    Public Sub RemoveMidCertificationAssessment()
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.V, FeatureTypeEnum.RemoveMidCertificationAssessment) = False Then

            MsgBox("You do not have sufficient permission to remove Mid-certification Assessment.  Please contact your supervisor.", _
                    MsgBoxStyle.Exclamation, MessageBoxCaption)
            Exit Sub
        End If

        ' A missing assessment and an id of 0 both mean no saved record, and both get the same
        ' message.
        Dim PageHasInitialized As Boolean = True
        'If the Mid cert assessment is null or its start date through resulted in the following message
        '"A Mid-certification Assessment cannot be removed because the Mid-certification was not started."
        If mParticipant.MidCertificationAssessment Is Nothing Then
            PageHasInitialized = False
        Else
            If mParticipant.MidCertificationAssessment.MidCertificationId = 0 Then
                PageHasInitialized = False
            End If
        End If
        If PageHasInitialized = False Then
            MsgBox("A Mid-certification Assessment cannot be removed because Mid-certification Assessment record was not found.", _
                    MsgBoxStyle.Exclamation, MessageBoxCaption)
            Exit Sub
        End If
        ' "= Nothing" compares against the type's default value, so an unset start date stops the
        ' removal here.
        If mParticipant.MidCertificationAssessment.StartDate = Nothing Then
            MsgBox("A Mid-certification Assessment cannot be removed because Mid-certification Assessment was not started.", _
                   MsgBoxStyle.Exclamation, MessageBoxCaption)
            Exit Sub
        End If

        'If the Mid cert through cert date is <> nothing through the following message
        '" A Mid-certification Assessment cannot be removed because the Mid-certification is complete."
        If mParticipant.MidCertificationAssessment.CompletedDate <> Nothing Then
            MsgBox("A Mid-certification Assessment cannot be removed because Mid-certification Assessment is complete.", _
                   MsgBoxStyle.Exclamation, MessageBoxCaption)
            Exit Sub
        End If

        ' Answering No leaves both the database and the session copy untouched.
        If MsgBox("The incomplete mid-certification assessment " & _
                    "will be canceled. Information collected will be retained but will not " & _
                    "count toward a new assessment. Do you want to continue?", _
                    CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), MessageBoxCaption) = MsgBoxResult.Yes Then

            'update db with removal mode.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().UpdateMidCertificationAssessment(Participant.MidCertificationAssessment.MidCertificationId, WIC.Common.Enums.MidCertificationUpdateMode.Remove, CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name, DateTime.Now.ToString)

            'Update Session - need to update "Participant.MidCertificationAssessment" by calling the cert history control
            Participant.MidCertificationAssessment.StartDate = Nothing
            ' The local assessment is cleared to match the removal. A second call on the same
            ' session then stops at the "not started" message. MidCertificationId is deliberately
            ' left as is, because the cert history reload below needs it.
            Participant.MidCertificationAssessment.StartUserID = Nothing
            Participant.MidCertificationAssessment.CompletedDate = Nothing
            Participant.MidCertificationAssessment.CompletedUserID = Nothing
            Participant.MidCertificationAssessment.ModifyDate = Nothing
            Participant.MidCertificationAssessment.ModifyUserId = Nothing



            Dim certHistoryController As New CertHistoryControl

            ' This uses the MidCertificationId kept above. The new history control must be on
            ' mParticipant before the controls and interface are refreshed.
            certHistoryController = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertHistoryControl(Participant.MidCertificationAssessment.MidCertificationId, WIC.Common.Enums.CGSMode.MidCertificationAssessment)
            mParticipant.CertHistoryControl = certHistoryController
            SetParticipantOnControls()
            InitializeInterface(False)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a different member of the same household has an entry in the
    ''' "SpiritCache" shared cache and OpenIcon returns nonzero for the stored handle. Otherwise it
    ''' returns False. A household of one member returns False without any cache lookup.
    ''' </summary>
    Public Function IfAnotherHouseholdMemberIsOpen() As Boolean

        Try
            Dim sc As MemoryMappedCache.Cache

            '1. Get a list of the members in the Household in OpenRecordManager
            sc = New MemoryMappedCache.Cache("SpiritCache")
            Dim mcol As Members
            Dim hid As String

            hid = mParticipant.Household.HouseholdId
            mcol = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdMembers(mParticipant.Household.HouseholdId)
            'member collection sorted by HhSeq, MrSeq, Role, Lastname, FirstName
            If mcol.Count > 1 Then  'Only continue if there are more members

                'loop thru members to find if any besides self is in OpenRecordManager
                For Each m As Member In mcol
                    'checking for anyone besides self, but if there was only one member, we've already exited
                    'Checking for same Household but maybe we should check for same mother.
                    Dim smhd As Long
                    ' StateWICId must hold this folder's participant id. Otherwise the
                    ' participant's own cache entry would count as another member being open.
                    If m.StateWicId <> StateWICId AndAlso m.HouseholdId = hid Then
                        'check dictionary
                        Dim OpenWicRecords As Object
                        ' Entries are keyed by state WIC id, and Nothing means no record is listed
                        ' for that member.
                        OpenWicRecords = sc.Contents(m.StateWicId)
                        If Not OpenWicRecords Is Nothing Then

                            'Get handle of window
                            smhd = OpenWicRecords.ToInt32
                            'see if it is open
                            If OpenIcon(smhd) <> 0 Then

                                ' The first open member found ends the search.
                                IfAnotherHouseholdMemberIsOpen = True
                                Exit Function
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only the tab at mSelectedIndex is set up. Each tab first enables or disables by
    ''' certification state and mode. The communication-failure and read-only checks come after that
    ''' and can only disable, so they always win. Keep new enabling steps ahead of them.
    ''' </summary>
    Protected Sub SetParticipantOnControls()

        If upcDemographics.Tab.Index = Me.mSelectedIndex Then
            ' If user changed the administrator fixed clinic name, update the clinic name drop down list
            If mFixedLocationListUpdated Then
                ' This reloads the clinic list so that a fixed clinic name changed by an
                ' administrator shows up.
                CtlDemographics.LoadFixedLocationListItems(True)
            End If
            If Me.IsCertificationCompleted = True Then
                Dim callEnableDemographics As Boolean = False
                ' In mid-certification or reassessment the control's own EnableControls(False) is
                ' used rather than DisableDemographics.
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    CtlDemographics.EnableControls(False)
                Else
                    'If certification is not completed is false, enables all controls.
                    callEnableDemographics = True
                End If
                If callEnableDemographics Then
                    EnableDemographics()
                End If

            Else
                DisableDemographics()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode) Then
                DisableDemographics()
            End If
            If Utilities.IsReadOnlyAppMode Then
                DisableDemographics()
            End If

            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableDemographics()
            End If
            CtlDemographics.ApplicationMode = Utilities.ApplicationMode
            ' The control first gets a copy, so sub-tab 0 loads from the copy with the household
            ' attached. The loaded flags are then cleared, and the form's own participant is
            ' assigned.
            If Not (mParticipant Is Nothing) Then
                CtlDemographics.mLoadedDemo1 = False
                CtlDemographics.Participant = CType(mParticipant.Copy(), WIC.Participant.Participant)
            End If
            If Not (mParticipant.Household Is Nothing) Then
                'TA198867 The guardian information exists in protege data model but 
                'not exist in WinWIC data model.
                'This information needs to be assigned to winwic local data model
                'to display on guardian area of participant demographic tab
                CtlDemographics.Participant.Household = CType(CType(mParticipant.Household, DRALENIA.BPDS.BusinessObject).Copy(), WIC.Participant.Household)
            End If
            CtlDemographics.LoadSubTab(0)
            CtlDemographics.mLoadedDemo1 = False
            CtlDemographics.mLoadedDemo2 = False
            CtlDemographics.mLoadedDemo3 = False
            If Not (mParticipant Is Nothing) Then
                CtlDemographics.Participant = mParticipant
            End If
        ElseIf upcReferrals.Tab.Index = Me.mSelectedIndex Then
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableReferrals()
                Else
                    EnableReferrals()
                End If
            Else
                DisableReferrals()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableReferrals()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If Utilities.IsReadOnlyAppMode Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableReferrals()
            End If
        ElseIf upcHealthInformation.Tab.Index = Me.mSelectedIndex Then
            If Me.CtlHealthInformation.Visible = False Then
                CtlHealthInformation.Visible = True
            End If

            If Me.IsCertificationCompleted() = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    ' DisableHealthInfo runs first and IsEnabled is set afterwards. Swapping the
                    ' two would let the disable reset the flag.
                    DisableHealthInfo()
                    CtlHealthInformation.IsEnabled = True
                Else
                    EnableHealthInfo()
                End If
            Else
                DisableHealthInfo()
            End If
            'Disable the tab when communication failure is happened.
            If mEbtCommunicationFailed Then
                DisableHealthInfo()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableHealthInfo()
            End If

        ElseIf upcRiskFactors.Tab.Index = Me.mSelectedIndex Then
            ' The Risk Factors tab only receives the participant. No certification, read-only or
            ' communication-failure rules are applied to it here.
            Me.ctlRiskFactors.Participant = mParticipant

        ElseIf upcFoodPrescription.Tab.Index = Me.mSelectedIndex Then
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableFoodPrescription()
                Else
                    EnableFoodPrescription()
                End If
            Else
                DisableFoodPrescription()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableFoodPrescription()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableFoodPrescription()
            End If
            CtlFoodPrescription.ShowPreviousPrescriptions = True
        ElseIf upcHeightWeightBlood.Tab.Index = Me.mSelectedIndex Then
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    ' In mid-certification or reassessment the tab stays disabled, but the growth
                    ' grid button and IsEnabled are turned back on after the disable. The checks
                    ' below can still disable it again.
                    DisableHtWt()
                    Me.CtlHtWtBlood.AllowGrowthGridButton()
                    Me.CtlHtWtBlood.IsEnabled = True
                Else
                    EnableHtWt()
                End If
            Else
                DisableHtWt()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableHtWt()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableHtWt()
            End If

        ElseIf upcImmunization.Tab.Index = Me.mSelectedIndex Then
            If Me.CtlImmunizations Is Nothing Then
            Else
                Me.CtlImmunizations.Initialize()
            End If
            If Me.IsCertificationCompleted() = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or _
                            Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableImmunization()
                Else
                    EnableImmunization()
                End If
            Else
                DisableImmunization()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableImmunization()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableImmunization()
            End If
            Me.CtlImmunizations.Participant = mParticipant
        ElseIf upcNutritionEducation.Tab.Index = Me.mSelectedIndex Then
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableNutritionContact()
                Else
                    EnableNutritionContact()
                End If
            Else
                DisableNutritionContact()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableNutritionContact()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableNutritionContact()
            End If
            ctlNutritionContact.DefaultEducationType = WIC.Windows.Participant.frmEducationContact.EducationTypeEnum.Nutrition
            ' Nutrition contacts are always view-only, whichever enable branch ran above.
            Me.ctlNutritionContact.IsViewOnly = True
            Me.ctlNutritionContact.Participant = mParticipant

        ElseIf upcVena.Tab.Index = Me.mSelectedIndex Then
            ' Vena contacts get a copy, not the form's own participant object.
            CtlVenaContacts.Participant = CType(Participant.Copy(), WIC.Participant.Participant)
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableVenaContacts()
                Else
                    EnableVenaContacts()
                End If

            Else

                DisableVenaContacts()
                ' This is view-only only when certification is not completed.
                CtlVenaContacts.IsViewOnly = True
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableVenaContacts()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableVenaContacts()
            End If

        ElseIf upcIncomeHistory.Tab.Index = mSelectedIndex Then
            If Me.IsCertificationCompleted = True Then
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.MidCertification Or Utilities.ApplicationMode = Utilities.ApplicationModeType.Reassessment Then
                    DisableIncomeContact()
                Else
                    EnableIncomeContact()
                End If
            Else
                DisableIncomeContact()
            End If
            'Disable the tab when communication failure is happened.
            If (mEbtCommunicationFailed) Then
                DisableIncomeContact()
            End If
            'disable Save Button and all other controls,  if Read Only Mode system detects it is normally read only or in a Read only app Mode 
            If (Utilities.IsReadOnlyAppMode) Or (BusinessRules.TheStateUsesLocalMIMETOServers() And (Utilities.IsReadOnlyMode)) Then
                DisableIncomeContact()
            End If
        ElseIf upcCertificationHistory.Tab.Index = Me.mSelectedIndex Then
            Me.CtlVenaContacts.EnableControls(True)
        End If


        ' This runs only while mEbtSetupCompleted is False. The flag is set at the end, so later
        ' tab switches skip the outstanding-check service call and the EBT option setup.
        If Not (mEbtSetupCompleted) Then
            'Get wheher we have checks
            mHasChecks = WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasOutstandingChecks(Me.Participant.StateWicId)
            ' With no service site, mIsEBT keeps its previous value, which is False if it was
            ' never set.
            If Not mServiceSite Is Nothing Then
                If mServiceSite.CanIssueEbt Then
                    mIsEBT = True
                Else
                    mIsEBT = False
                End If
            End If
            'Set visibility of card offline diagnostics button
            If BusinessRules.EBTOffline() Then
                Me.miCardDiagnostics.Enabled = True
                miCardDiagnostics.Visible = True
            Else
                Me.miCardDiagnostics.Enabled = False
                miCardDiagnostics.Visible = False
            End If

            ShowEBTOptions(mIsEBT)
            mEbtSetupCompleted = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any tracked part of the participant has changed. It checks only when
    ''' certification is completed or the Health Information tab is selected. Otherwise it returns
    ''' False without reading the controls.
    ''' </summary>
    Protected Function ParticipantChanged(Optional ByVal formClosing As Boolean = False) As Boolean
        Dim retval As Boolean
        Try
            If (IsCertificationCompleted() = True) Or (Me.upcHealthInformation.Tab.Index = Me.mSelectedIndex) Then

                ' mParticipant is first replaced by the object held by the selected tab's control,
                ' so the change checks below read that control's object.
                If upcDemographics.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CtlDemographics.Participant
                    ClearHalo()
                ElseIf upcHealthInformation.Tab.Index = Me.mSelectedIndex Then
                    CtlHealthInformation.VerifyRequiredFoodPacakageIII()
                    mParticipant = CType(CtlHealthInformation.Participant, WIC.Participant.Participant)
                    ClearHalo()
                ElseIf upcReferrals.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(ctlReferrals.Participant, WIC.Participant.Participant)
                ElseIf upcImmunization.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(CtlImmunizations.Participant, WIC.Participant.Participant)
                    ' The status text is cleared on each of these tabs after the participant is
                    ' read back.
                    sbpStatus.Text = ""
                ElseIf upcFoodPrescription.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(Me.CtlFoodPrescription.Participant, WIC.Participant.Participant)
                    sbpStatus.Text = ""
                ElseIf upcNutritionEducation.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(ctlNutritionContact.Participant, WIC.Participant.Participant)
                    sbpStatus.Text = ""
                ElseIf upcVena.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(CtlVenaContacts.Participant, WIC.Participant.Participant)
                    sbpStatus.Text = ""
                ElseIf upcHeightWeightBlood.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(Me.CtlHtWtBlood.Participant, WIC.Participant.Participant)
                    sbpStatus.Text = ""
                ElseIf upcRiskFactors.Tab.Index = Me.mSelectedIndex Then
                    mParticipant = CType(ctlRiskFactors.Participant, WIC.Participant.Participant)
                    sbpStatus.Text = ""

                End If
                'If the participant went thru cert link comletely,
                'Then link the primary to the participant.

                If Me.mSelectedIndex = 6 Then LinkParticipant()

                Dim sb As System.Text.StringBuilder
                retval = False
                sb = New System.Text.StringBuilder

                If Not mParticipant.Member Is Nothing Then
                    If CType(mParticipant.Member, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Member, DRALENIA.BPDS.BusinessObject), sb)
                    End If
                End If

                If Not mParticipant.Household Is Nothing Then
                    If CType(mParticipant.Household, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Household, DRALENIA.BPDS.BusinessObject), sb)
                    End If
                End If

                ' A new MemberOtherInfo record counts as changed even if no property is flagged.
                ' The same applies to FixedLocationListItem.
                If Not mParticipant.MemberOtherInfo Is Nothing Then
                    If CType(mParticipant.MemberOtherInfo, DRALENIA.BPDS.BusinessObject).IsNew Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.MemberOtherInfo, DRALENIA.BPDS.BusinessObject), sb)
                    Else
                        If CType(mParticipant.MemberOtherInfo, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                            retval = True
                            DisplayChangedValues(CType(mParticipant.MemberOtherInfo, DRALENIA.BPDS.BusinessObject), sb)
                        End If
                    End If
                End If

                If Not mParticipant.Certification Is Nothing Then
                    If CType(mParticipant.Certification, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Certification, DRALENIA.BPDS.BusinessObject), sb)
                    End If
                End If

                If Not mParticipant.Postpartum Is Nothing Then
                    ' A postpartum record that Equals a blank one carrying only the same state WIC
                    ' id is skipped, even if its properties are flagged as changed.
                    Dim pp As New WIC.Participant.Postpartum
                    pp.StateWicId = mParticipant.Postpartum.StateWicId
                    If Not CType(pp, DRALENIA.BPDS.Base.BusinessObjectBase).Equals(CType(mParticipant.Postpartum, DRALENIA.BPDS.Base.BusinessObjectBase)) Then
                        If CType(mParticipant.Postpartum, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                            retval = True
                            DisplayChangedValues(CType(mParticipant.Postpartum, DRALENIA.BPDS.BusinessObject), sb)
                        End If
                    End If
                End If

                If Not mParticipant.Pregnancy Is Nothing Then
                    If CType(mParticipant.Pregnancy, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Pregnancy, DRALENIA.BPDS.BusinessObject), sb)
                    End If
                End If

                If Not mParticipant.Woman Is Nothing Then
                    If CType(mParticipant.Woman, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Woman, DRALENIA.BPDS.BusinessObject), sb)
                    End If

                End If

                If Not mParticipant.Child Is Nothing Then
                    If CType(mParticipant.Child, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.Child, DRALENIA.BPDS.BusinessObject), sb)
                    End If


                End If

                If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                    Dim reason As WIC.Participant.ChildBfStopReason
                    ' Each new stop reason appends the same fixed line, so several new reasons
                    ' give repeated lines.
                    For Each reason In mParticipant.ChildBfStoppedReasons
                        If CType(reason, DRALENIA.BPDS.BusinessObject).IsNew Then
                            retval = True
                            sb.Append("*** WIC.Participant.ChildBfStoppedReasons" & ControlChars.NewLine & "Reasons stopped has been changed.")
                        End If
                    Next
                    ' Whenever DeletedItems is not Nothing, one of this check or the next sets
                    ' retval to True, because together the two cover both a count above zero and a
                    ' count of zero.
                    If CType(mParticipant.ChildBfStoppedReasons, DRALENIA.BPDS.BusinessObjectCollection).DeletedItems IsNot Nothing Then
                        If mParticipant.ChildBfStoppedReasons.Count > 0 Then
                            retval = True
                            sb.Append("*** WIC.Participant.ChildBfStoppedReasons" & ControlChars.NewLine & "Reasons stopped has been changed.")
                        End If
                    End If
                    If CType(mParticipant.ChildBfStoppedReasons, DRALENIA.BPDS.BusinessObjectCollection).DeletedItems IsNot Nothing Then
                        If mParticipant.ChildBfStoppedReasons.Count = 0 Then
                            retval = True
                            sb.Append("*** WIC.Participant.ChildBfStoppedReasons" & ControlChars.NewLine & "Reasons stopped has been changed to nothing.")
                        End If
                    End If

                End If

                If Not mParticipant.FixedLocationListItem Is Nothing Then
                    If CType(mParticipant.FixedLocationListItem, DRALENIA.BPDS.BusinessObject).IsNew Then
                        retval = True
                        DisplayChangedValues(CType(mParticipant.FixedLocationListItem, DRALENIA.BPDS.BusinessObject), sb)
                    Else
                        If CType(mParticipant.FixedLocationListItem, DRALENIA.BPDS.BusinessObject).PropertyValuesHaveChanged Then
                            retval = True
                            DisplayChangedValues(CType(mParticipant.FixedLocationListItem, DRALENIA.BPDS.BusinessObject), sb)
                        End If
                    End If
                End If

                If Not mParticipant.OtherProgramContacts Is Nothing Then
                    Dim Program As WIC.Participant.OtherProgramContact
                    For Each Program In mParticipant.OtherProgramContacts
                        If CType(Program, DRALENIA.BPDS.BusinessObject).IsNew Then
                            retval = True
                            sb.Append("*** WIC.Participant.OtherProgramContacts" & ControlChars.NewLine & "Other Program Contacts has been changed.")
                        End If
                    Next
                    ' As with the stop reasons, a non-Nothing DeletedItems always marks a change,
                    ' whatever the remaining count.
                    If CType(mParticipant.OtherProgramContacts, DRALENIA.BPDS.BusinessObjectCollection).DeletedItems IsNot Nothing Then
                        If mParticipant.OtherProgramContacts.Count > 0 Then
                            retval = True
                            sb.Append("*** WIC.Participant.OtherProgramContacts" & ControlChars.NewLine & "Other Program Contacts has been changed.")
                        End If
                    End If
                    If CType(mParticipant.OtherProgramContacts, DRALENIA.BPDS.BusinessObjectCollection).DeletedItems IsNot Nothing Then
                        If mParticipant.OtherProgramContacts.Count = 0 Then
                            retval = True
                            sb.Append("*** WIC.Participant.OtherProgramContacts" & ControlChars.NewLine & "Other Program Contacts has been changed to nothing.")
                        End If
                    End If
                End If

                'TFS 1116
                    'This is a response to user complaints to have Administrator/staff names clear from the log.
                    'Therefore, ignore the clinic staff changes if the GetClnDefaultStaffID setting is enabled.
                    If BusinessRules.GetClnDefaultStaffID AndAlso sb.Length >= 64 AndAlso sb.Length < 100 AndAlso sb.ToString.Substring(0, 64) = "*** WIC.Participant.Member" & ControlChars.NewLine & _
                    "UserProfileId has been changed from " Then
                        sb.Length = 0
                        retval = False
                    End If

                    'Log changes to the log file named ShowChanges.txt

                    Try
                        ' Text is appended only when ShowChanges.txt already exists beside the
                        ' executing assembly. The file is never created here, so logging is
                        ' switched on by placing that file there. Each entry is the current time
                        ' followed by the collected text.
                        If retval = True And sb.Length > 0 Then
                            Dim curFilename As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location), "ShowChanges.txt")
                            If System.IO.File.Exists(curFilename) Then
                                'add
                                Dim w As System.IO.StreamWriter = New System.IO.StreamWriter(curFilename, True)
                                w.WriteLine(Now)
                                w.WriteLine(sb.ToString)
                                w.Close()
                            End If
                        End If
                    Catch ex As Exception
                        'Ignore any errors in creating ShowChanges file.  It should never occur but left as a catch all....
                    End Try

            End If
        Catch ex As Exception
            ' On failure, the tab at mSelectedIndex is reselected before the exception goes on to
            ' the caller.
            utcParticipantFolder.SelectedTab = utcParticipantFolder.Tabs(mSelectedIndex)
            Throw ex
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Appends one "Name has been changed from Old to New" line for each changed field of obj. A
    ''' "*** " header line with obj's name comes before its fields.
    ''' </summary>
    Private Sub DisplayChangedValues(ByVal obj As DRALENIA.BPDS.BusinessObject, ByRef sb As System.Text.StringBuilder)
        Dim oldValue As String

        Try
            Dim index As Integer
            For index = 0 To obj.FieldValues.Count - 1
                ' FieldValues and FieldMappings are read at the same index, so the two lists must
                ' stay in the same order.
                If Me.PropertyHasChanged(obj, _
                obj.FieldValues(index), _
                CType(obj, DRALENIA.BPDS.Base.BusinessObjectBase).FieldMappings.Item(index)) Then

                    If sb.Length = 0 Then
                        sb.Append("*** " & obj.ToString())
                    End If
                    ' A new header is added only when obj's name does not appear after the last
                    ' "*** " marker. Consecutive calls for the same object therefore share one
                    ' header.
                    If sb.ToString.IndexOf(obj.ToString, sb.ToString.LastIndexOf("*** ")) = -1 Then
                        sb.Append(ControlChars.NewLine & "*** " & obj.ToString)
                    End If

                    If sb.Length > 0 Then
                        sb.Append(ControlChars.NewLine)
                    End If

                    ' A missing or blank original value is written as [Nothing].
                    If obj.FieldValues(index).OriginalValue Is Nothing OrElse obj.FieldValues(index).OriginalValue.ToString().Trim() = "" Then
                        oldValue = "[Nothing]"
                    Else
                        oldValue = obj.FieldValues(index).OriginalValue.ToString()
                    End If

                    ' The duplicate check is case-insensitive and searches the whole log text, so
                    ' an identical change line is never appended twice.
                    If InStr(sb.ToString, obj.FieldValues(index).PropertyName & " has been changed from " & oldValue & " to " & Convert.ToString(obj.GetValue(obj.FieldValues(index).PropertyName)), CompareMethod.Text) = 0 Then
                        If obj.FieldValues(index).PropertyName Is Nothing OrElse Convert.ToString(obj.GetValue(obj.FieldValues(index).PropertyName)).Trim() = "" Then
                            sb.Append(obj.FieldValues(index).PropertyName & " has been changed from " & oldValue & " to [Nothing]")
                        Else
                            sb.Append(obj.FieldValues(index).PropertyName & " has been changed from " & oldValue & " to " & obj.GetValue(obj.FieldValues(index).PropertyName).ToString())
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            'Ignore any errors in creating ShowChanges file.  It should never occur but left as a catch all....
        End Try
    End Sub


#End Region

End Class
