Namespace ParticipantServices

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub AssignRiskFactorsCompletedEventHandler(ByVal sender As Object, ByVal e As AssignRiskFactorsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CertifyFromVocCompletedEventHandler(ByVal sender As Object, ByVal e As CertifyFromVocCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckForCurrentHouseholdRightsSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForCurrentHouseholdRightsSignatureCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckForDuplicateNutritionAssessmentContactCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForDuplicateNutritionAssessmentContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckForHouseholdLockCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForHouseholdLockCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckForMissingLADCodesCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForMissingLADCodesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckInterviewAgencyRecordInUseCompletedEventHandler(ByVal sender As Object, ByVal e As CheckInterviewAgencyRecordInUseCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CheckUSDADatabaseCompletedEventHandler(ByVal sender As Object, ByVal e As CheckUSDADatabaseCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ClearOnSiteListCompletedEventHandler(ByVal sender As Object, ByVal e As ClearOnSiteListCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CompileListOfParticipantsWithoutExternalIDCompletedEventHandler(ByVal sender As Object, ByVal e As CompileListOfParticipantsWithoutExternalIDCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreateCertStepsInCertHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCertStepsInCertHistoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreateChildOrWomanCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreateIncomeContactCompletedEventHandler(ByVal sender As Object, ByVal e As CreateIncomeContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreateMidCertificationRecord1CompletedEventHandler(ByVal sender As Object, ByVal e As CreateMidCertificationRecord1CompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreateMidCertificationRecordCompletedEventHandler(ByVal sender As Object, ByVal e As CreateMidCertificationRecordCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreatePseudoCertificationCompletedEventHandler(ByVal sender As Object, ByVal e As CreatePseudoCertificationCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub CreditGroupClassCompletedEventHandler(ByVal sender As Object, ByVal e As CreditGroupClassCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteAgeCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAgeCategoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteAlertCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAlertCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteBFContactTopicCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteBFContactTopicCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteBatchMemberImageCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteBatchMemberImageCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteChildBfStopReasonCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteConfirmLocalUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteConfirmLocalUseCaptionCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteConfirmLocalUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteConfirmLocalUseCodeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteConfirmStateUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteConfirmStateUseCaptionCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteConfirmStateUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteConfirmStateUseCodeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteEbtPendingFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteEbtPendingHouseholdsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteEducationContactCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteEducationContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteEducationTopicCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteEducationTopicCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteFixedLocationListItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFixedLocationListItemCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteGoalCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteGoalCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteHealthFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteHealthFacilityCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteImmunizationDoseCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteImmunizationDoseCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteIncomeEligibilityAmountCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIncomeEligibilityAmountCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteIncompleteCertCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIncompleteCertCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteLocalUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLocalUseCaptionCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteLocalUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLocalUseCodeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteMaterialContactCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteMedicalClinicCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMedicalClinicCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteMedicalHomeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMedicalHomeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteMedicalProviderCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMedicalProviderCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteMemberImageCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMemberImageCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteNutritionAssessmentContactCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteNutritionAssessmentContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrganizationCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteParticipantForBatchCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteParticipantForBatchCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeletePeerCounselorReferralCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePeerCounselorReferralCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeletePostpartumInfantBfStopReasonCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeletePostpartumInfantCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteProgramCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteProgramCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteReferralsCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReferralsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteRiskFactorReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRiskFactorReferenceCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteStateUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteStateUseCaptionCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteStateUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteStateUseCodeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DeleteWaitingListCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteWaitingListCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DetermineAutomaticUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As DetermineAutomaticUpdatesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DetermineSDUPCompletedEventHandler(ByVal sender As Object, ByVal e As DetermineSDUPCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DoesLocalUseCaptionHaveAnswersRecordedCompletedEventHandler(ByVal sender As Object, ByVal e As DoesLocalUseCaptionHaveAnswersRecordedCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DoesPregnantOrInfantHasMedicaidCompletedEventHandler(ByVal sender As Object, ByVal e As DoesPregnantOrInfantHasMedicaidCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub EBTResetPinCompletedEventHandler(ByVal sender As Object, ByVal e As EBTResetPinCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub EbtResetBadPinCountCompletedEventHandler(ByVal sender As Object, ByVal e As EbtResetBadPinCountCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub EditProgramCompletedEventHandler(ByVal sender As Object, ByVal e As EditProgramCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub FindDuplicateParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As FindDuplicateParticipantsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetActiveEBTCardAccountCompletedEventHandler(ByVal sender As Object, ByVal e As GetActiveEBTCardAccountCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAddressLabelsForHouseholdCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressLabelsForHouseholdCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAddressLabelsForMemberCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressLabelsForMemberCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjEligContactByHouseholdIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjEligContactByHouseholdIdCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjEligContactByStateWicIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjEligContactByStateWicIDCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjEligContactByStateWicIDandScreenDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjEligContactByStateWicIDandScreenDateCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjEligContactForHouseholdCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjEligContactForHouseholdCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjunctiveEligibilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjunctiveEligibilityCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjunctiveEligibilityContactCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjunctiveEligibilityContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAdjunctiveIDsFromContactsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAdjunctiveIDsFromContactsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgeCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgeCategoriesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgencyCaseLoadCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyCaseLoadCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgencyCaseLoadListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyCaseLoadListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgencyProgramLocationListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyProgramLocationListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAgencyProgramLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyProgramLocationsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllOrganizationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOrganizationsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllRiskFactorReferencesActiveCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRiskFactorReferencesActiveCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllRiskFactorReferencesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRiskFactorReferencesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllStateUseCodesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllStateUseCodesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllWaitingListProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWaitingListProfilesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAppointmentDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppointmentDetailCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBFContactTopicsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFContactTopicsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBreastfeedingInitiationReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastfeedingInitiationReportDataCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertEffectiveDateForPsuedoCertCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertEffectiveDateForPsuedoCertCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertHistoryControlCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertHistoryControlCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationByStartDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationByStartDateCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationDetailCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationHistoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationIneligibiliyNoticesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationIneligibiliyNoticesCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationMinFDTUCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationMinFDTUCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationNoticeItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationNoticeItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationRiskFactorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationRiskFactorsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCertificationSummaryListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCertificationSummaryListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCheckPickupListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckPickupListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetChildBfStopReasonsCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildBfStopReasonsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetChildCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetClientSummaryByServiceTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientSummaryByServiceTypeCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetClinicCaseLoadCompletedEventHandler(ByVal sender As Object, ByVal e As GetClinicCaseLoadCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetClinicCaseLoadListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetClinicCaseLoadListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetClinicProgramLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetClinicProgramLocationsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDelayedBloodWorkListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDelayedBloodWorkListItemsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDietIntakeAgeCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDietIntakeAgeCategoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDietIntakeContactCompletedEventHandler(ByVal sender As Object, ByVal e As GetDietIntakeContactCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDuplicatePartCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As GetDuplicatePartCriteriaCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDuplicateParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As GetDuplicateParticipantCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDuplicateParticipantDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetDuplicateParticipantDataCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDuplicateParticipantsByStateWicIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetDuplicateParticipantsByStateWicIDCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBAccountCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBAccountCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBTCardAccountCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTCardAccountCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBTCardHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTCardHistoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBTCardSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTCardSignatureCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBTPendingHouseHoldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTPendingHouseHoldsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEBTTransactionHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTTransactionHistoryCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEbtActiveHouseholdChangeStateWicIdsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEbtActiveHouseholdChangeStateWicIdsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEbtPendingFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEbtPendingFoodInstrumentItemDetailsCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEbtPendingHouseholdsByHouseholdIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetEbtPendingHouseholdsByHouseholdIdCompletedEventArgs)

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEducationContactsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEducationContactsCompletedEventArgs)

End Namespace
