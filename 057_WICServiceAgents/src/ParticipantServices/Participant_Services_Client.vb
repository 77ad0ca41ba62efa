' Declares the client side of a SOAP participant service, plus the delegates and one enum that its
' asynchronous calls and messages use. LocalEnterprise inherits SoapHttpClientProtocol, so its
' URL, credentials and timeout settings govern the HTTP requests. Because the class is Partial, it
' can combine with any other declaration of LocalEnterprise in this namespace. Each public
' delegate gives the Completed event of one asynchronous operation a typed signature of sender and
' completion args. Every operation has its own args type except SavePostPartumInfant and
' XferParticipant, which use the base AsyncCompletedEventArgs. StateOfficeReportEnum travels
' inside messages through XmlSerializer under the XML namespace in its attribute, and the Imports
' at the top apply only within this file.
#Region " Imports "
Imports WIC.WicInterfaces.CaseloadMgmtInterface
Imports WIC.WicInterfaces.ParticipantInterfaces
Imports WIC.WicInterfaces.NonWicAppInterface
Imports WIC.WicInterfaces.FinancialManagementInterface
Imports WIC.WicInterfaces.InventoryInterface
Imports WIC.WicInterfaces.FoodInstrumentInterfaces
Imports WIC.WicInterfaces.CommonInterfaces
Imports WIC.WicInterfaces.BreastfeedingInterface

Imports WIC.Entities.Common
Imports WIC.Entities.CaseloadMgmt
Imports WIC.Entities.Participant
Imports WIC.Entities.NonWicApp
Imports WIC.Entities.FinancialManagement
Imports WIC.Entities.Inventory
Imports WIC.Entities.Vendor
Imports WIC.Entities.FoodInstrument
Imports WIC.Entities.Breastfeeding

Imports System.Web.HttpContext
Imports Wic.Security
Imports Wic.NonWicApp

#End Region

Namespace ParticipantServices

    Partial Public Class LocalEnterprise
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class

    ''' <summary>
    ''' Each of these delegates types the Completed event of one asynchronous call on
    ''' LocalEnterprise. SoapHttpClientProtocol raises that event through the SynchronizationContext
    ''' captured when the call began, so the handler runs on that context rather than a pool thread.
    ''' The event fires for failed and cancelled calls as well as successful ones. Events are
    ''' multicast, so adding the handler before every call makes it run once per subscription on
    ''' each completion. The library rejects a second simultaneous call that reuses a userState
    ''' still pending.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsEducationTopicInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsEducationTopicInUseCompletedEventArgs)

    ''' <summary>
    ''' If a search in the external system should start only after this check reports the system
    ''' available, start SearchExternalSystem or SearchForDuplicatesInExternalSystem from this
    ''' handler. A search started straight after this call does not wait for the answer, because
    ''' completions come back in no fixed order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsExternalSystemAvailableCompletedEventHandler(ByVal sender As Object, ByVal e As IsExternalSystemAvailableCompletedEventArgs)

    ''' <summary>
    ''' This check has its own args type, separate from IsRiskFactorFromPreviousCert, although both
    ''' names refer to a previous certification. Give each operation its own handler and read each
    ''' answer from its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsGestationalDiabetesColumnSetFromPreviousCertCompletedEventHandler(ByVal sender As Object, ByVal e As IsGestationalDiabetesColumnSetFromPreviousCertCompletedEventArgs)

    ''' <summary>
    ''' An in-use answer describes the data at the moment the service replied. Another client can
    ''' add or remove a reference before a later save or delete is sent, so the check narrows a
    ''' conflict at that later step but does not rule it out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsMedicalClinicInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsMedicalClinicInUseCompletedEventArgs)

    ''' <summary>
    ''' A handler declared with e As Object binds to any of these delegates through Visual Basic's
    ''' relaxed delegate conversion. It then has to test and cast e to the exact args type before it
    ''' reads anything specific to this operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsMedicalProviderInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsMedicalProviderInUseCompletedEventArgs)

    ''' <summary>
    ''' The long name is the public type name of the delegate. Every variable, parameter and
    ''' AddressOf target typed with it spells it out in full, so a rename has to be carried to each
    ''' of them or the build fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventHandler(ByVal sender As Object, ByVal e As IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsOrganizationInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsOrganizationInUseCompletedEventArgs)

    ''' <summary>
    ''' If a program save depends on this answer, start SaveProgram from this handler after checking
    ''' that the call neither failed nor was cancelled. A save started right after the check can
    ''' reach the service before the answer comes back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsProgramInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsProgramInUseCompletedEventArgs)

    ''' <summary>
    ''' This check runs alone. If a risk factor save should wait for its answer, chain that save
    ''' from this handler rather than starting both together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsRiskFactorFromPreviousCertCompletedEventHandler(ByVal sender As Object, ByVal e As IsRiskFactorFromPreviousCertCompletedEventArgs)

    ''' <summary>
    ''' A failed or cancelled load still raises this event. A screen that waits for the value
    ''' therefore has to leave its waiting state in this handler on those paths as well as on
    ''' success, or it keeps waiting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadBMICompletedEventHandler(ByVal sender As Object, ByVal e As LoadBMICompletedEventArgs)

    ''' <summary>
    ''' A balance load started before an EBT save and delivered after it may not reflect that save.
    ''' When the figure must follow the save, start this load from the save's handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadEBTAccountBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As LoadEBTAccountBalanceCompletedEventArgs)

    ''' <summary>
    ''' This delegate cannot stand in for SaveEBTHouseholdAccount's handler, although the two names
    ''' share a stem. Each delegate fixes its own args type, and a handler attached to the wrong
    ''' event runs for the wrong operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadEBTHouseholdAccountCompletedEventHandler(ByVal sender As Object, ByVal e As LoadEBTHouseholdAccountCompletedEventArgs)

    ''' <summary>
    ''' If the account or balance load needs the value this call returns, chain that load from this
    ''' handler. Loads started in parallel with it cannot see its result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadEBTHouseholdIDCompletedEventHandler(ByVal sender As Object, ByVal e As LoadEBTHouseholdIDCompletedEventArgs)

    ''' <summary>
    ''' When several of these loads run at once for different areas, give each call a distinct
    ''' userState. That token comes back with its completion, so the handler can tell which area the
    ''' completion belongs to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadEnrolleesByCountyMunicipalityCompletedEventHandler(ByVal sender As Object, ByVal e As LoadEnrolleesByCountyMunicipalityCompletedEventArgs)

    ''' <summary>
    ''' A large report load can take longer than the proxy's timeout allows. A timeout arrives here
    ''' as a failed completion and is not retried, so a handler that only reads the result on
    ''' success shows nothing for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadUnduplicatedReportedParticipantDataCompletedEventHandler(ByVal sender As Object, ByVal e As LoadUnduplicatedReportedParticipantDataCompletedEventArgs)

    ''' <summary>
    ''' Batch work spans LockHouseholdsForBatch, SetParticipantsToBatch, UpdateParticipantForBatch,
    ''' UnlockBatch and UnlockHousehold. Completions arrive independently of the order the calls
    ''' were started. If the steps must run in order, start each one from the previous step's
    ''' handler rather than straight after the previous asynchronous call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LockHouseholdsForBatchCompletedEventHandler(ByVal sender As Object, ByVal e As LockHouseholdsForBatchCompletedEventArgs)

    ''' <summary>
    ''' RejectExternalUpdates, SaveApprovalExternalUpdates and SaveAutomaticExternalUpdates each
    ''' complete through their own delegate. If a reject and an approval can be started for the same
    ''' updates, the order the handlers run in says nothing about which request the service handled
    ''' first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RejectExternalUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As RejectExternalUpdatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ResolveEBTPendingCompletedEventHandler(ByVal sender As Object, ByVal e As ResolveEBTPendingCompletedEventArgs)

    ''' <summary>
    ''' This operation is separate from ResolveEBTPending. A handler attached to the other one of
    ''' the two events never runs for the call it was meant to follow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ResolveEBTPendingVoidCompletedEventHandler(ByVal sender As Object, ByVal e As ResolveEBTPendingVoidCompletedEventArgs)

    ''' <summary>
    ''' This name puts Search last, unlike the Search delegates further down that start with it. A
    ''' scan for search handlers by prefix therefore passes over it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RiskFactorSearchCompletedEventHandler(ByVal sender As Object, ByVal e As RiskFactorSearchCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAdjunctiveEligibilityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAdjunctiveEligibilityCompletedEventArgs)

    ''' <summary>
    ''' The contact save has a separate completion from SaveAdjunctiveEligibility. If the contact
    ''' must follow the eligibility record, start it from that handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAdjunctiveEligibilityContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAdjunctiveEligibilityContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAgeCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAgeCategoryCompletedEventArgs)

    ''' <summary>
    ''' The agency and clinic caseload saves have separate delegates. A screen saving both has to
    ''' wait for two completions that can arrive in either order before it counts the work as done.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAgencyCaseLoadCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAgencyCaseLoadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAlertCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAlertCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAnthropContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAnthropContactCompletedEventArgs)

    ''' <summary>
    ''' The applicant save's completion is independent of SaveHousehold and SaveMember. Code that
    ''' must save these together in a set order has to chain each call from the previous call's
    ''' handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveApplicantCompletedEventHandler(ByVal sender As Object, ByVal e As SaveApplicantCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveApprovalExternalUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveApprovalExternalUpdatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAutomaticExternalUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAutomaticExternalUpdatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBFContactTopicCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBFContactTopicCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic compares identifiers without regard to case, so Bf here and BF in
    ''' SaveBFContactTopic are the same letters to the compiler. A new delegate whose name matched
    ''' an existing one except in casing would clash with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBfHistoryEntriesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBfHistoryEntriesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBloodworkCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBloodworkCompletedEventArgs)

    ''' <summary>
    ''' UpdateCertStepInCertHistory and UpdateMidCertificationAssessment report through their own
    ''' events. If either must see this certification once it is saved, start it from this handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCertificationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCertificationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveChildCompletedEventHandler(ByVal sender As Object, ByVal e As SaveChildCompletedEventArgs)

    ''' <summary>
    ''' This handler takes the clinic caseload args, not the agency ones. A single handler for both
    ''' has to widen e to Object and cast it, as described for IsMedicalProviderInUse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveClinicCaseLoadCompletedEventHandler(ByVal sender As Object, ByVal e As SaveClinicCaseLoadCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDietIntakeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDietIntakeCompletedEventArgs)

    ''' <summary>
    ''' The numbered variants here and for SaveUnDupScenerio and SaveWaitingList are separate
    ''' operations with separate args types. The same holds for the singular and plural Save pairs.
    ''' Wire each Completed event to its own handler type and read the outcome from that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDupScenerio1CompletedEventHandler(ByVal sender As Object, ByVal e As SaveDupScenerio1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDupScenerio2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveDupScenerio2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDuplicatePartCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDuplicatePartCriteriaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDuplicateParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDuplicateParticipantCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDuplicateParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDuplicateParticipantsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBAccountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTBenefitMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTBenefitMessageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTCardAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTCardAccountCompletedEventArgs)

    ''' <summary>
    ''' SaveEBTCardSignature, SaveRightsSignature and SaveStaffESignature each complete separately.
    ''' A form that captures several signatures has to wait for each completion before it treats
    ''' them all as stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTCardSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTCardSignatureCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTHouseholdAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTHouseholdAccountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEducationContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEducationContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEducationTopicCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEducationTopicCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveExternalIDCompletedEventHandler(ByVal sender As Object, ByVal e As SaveExternalIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveExternalIDsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveExternalIDsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFixedLocationListItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFixedLocationListItemCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentItemDetailsCompletedEventArgs)

    ''' <summary>
    ''' This delegate is distinct from SaveGSControl, and each delivers its own args type. Waiting
    ''' on one of them tells nothing about the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveGSChangeHouseholdIdCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGSChangeHouseholdIdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveGSControlCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGSControlCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveGoalCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGoalCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveHealthFacilityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHealthFacilityCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveHealthNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHealthNoteCompletedEventArgs)

    ''' <summary>
    ''' SaveHouseholdChange and SaveHousehold are two operations with two args types. A handler
    ''' bound to one never hears the other's completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveHouseholdChangeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHouseholdChangeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveHouseholdCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHouseholdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveImmunizationDoseCompletedEventHandler(ByVal sender As Object, ByVal e As SaveImmunizationDoseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveIncomeContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveIncomeContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveIncomeEligibilityAmountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveIncomeEligibilityAmountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveInitialContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInitialContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveInterviewAgencyPackageDataCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInterviewAgencyPackageDataCompletedEventArgs)

    ''' <summary>
    ''' The data and edit-point saves report separately. If the edit point refers to data saved by
    ''' SaveInterviewAgencyPackageData, start it from that operation's handler so the data save has
    ''' finished first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveInterviewAgencyPackageEditPointCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInterviewAgencyPackageEditPointCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveInvestigationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInvestigationCodeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveLocalUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLocalUseCaptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveLocalUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLocalUseCodeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMaterialCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMaterialCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMaterialContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMaterialContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMedicalClinicCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMedicalClinicCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMedicalHomeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMedicalHomeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMedicalProviderCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMedicalProviderCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMemberCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMemberCompletedEventArgs)

    ''' <summary>
    ''' The image save has its own completion, apart from SaveMember. An image sent for a member
    ''' whose own save is still pending can reach the service first, unless it is started from the
    ''' member handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMemberImageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMemberImageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMembersCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMembersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveNutritionAssessmentContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNutritionAssessmentContactCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOrganizationCompletedEventArgs)

    ''' <summary>
    ''' The participant save carries its outcome in its own args type. A handler should look at the
    ''' failure and cancelled cases before treating the save as stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As SaveParticipantCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SavePeerCounselorReferralCompletedEventHandler(ByVal sender As Object, ByVal e As SavePeerCounselorReferralCompletedEventArgs)

    ''' <summary>
    ''' This handler takes the base AsyncCompletedEventArgs, so the call returns no result to read.
    ''' Success is known only when e.Error is Nothing and e.Cancelled is False. A handler that
    ''' checks neither will treat a failed save as done.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SavePostPartumInfantCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' This operation differs from SavePostPartumInfant in both name and args, since this one
    ''' delivers its own args type. Visual Basic ignores case in names, so Postpartum and PostPartum
    ''' are the same word here, and only the Infant suffix keeps the two delegate names apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SavePostpartumCompletedEventHandler(ByVal sender As Object, ByVal e As SavePostpartumCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SavePregnancyCompletedEventHandler(ByVal sender As Object, ByVal e As SavePregnancyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveProgramCompletedEventHandler(ByVal sender As Object, ByVal e As SaveProgramCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveProxyDOBCompletedEventHandler(ByVal sender As Object, ByVal e As SaveProxyDOBCompletedEventArgs)

    ''' <summary>
    ''' A single completion covers the whole referral contact save. Per-contact outcome is available
    ''' only in what this args type carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveReferralContactsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReferralContactsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRightsSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRightsSignatureCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRiskFactorReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRiskFactorReferenceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRiskFactorThresholdCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRiskFactorThresholdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRiskFactorThresholdsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRiskFactorThresholdsCompletedEventArgs)

    ''' <summary>
    ''' The plural risk factor save is a separate operation from SaveRiskFactorReference and from
    ''' the threshold saves. Each one needs its own subscription.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRiskFactorsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRiskFactorsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveSignatureListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSignatureListItemsCompletedEventArgs)

    ''' <summary>
    ''' The staff signature save completes on its own. Code that needs it stored before a
    ''' certification or contact save has to start that later save from this handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveStaffESignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStaffESignatureCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveStateUseCaptionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStateUseCaptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveStateUseCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStateUseCodeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUnDupScenerio1CompletedEventHandler(ByVal sender As Object, ByVal e As SaveUnDupScenerio1CompletedEventArgs)

    ''' <summary>
    ''' The numbered UnDup scenario delegates stay separate from each other and from the Dup ones. A
    ''' handler written for scenario 1 cannot take scenario 2's completion without widening e to
    ''' Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUnDupScenerio2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveUnDupScenerio2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveWaitingList1CompletedEventHandler(ByVal sender As Object, ByVal e As SaveWaitingList1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveWaitingList2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveWaitingList2CompletedEventArgs)

    ''' <summary>
    ''' This delegate is for the unnumbered SaveWaitingList operation. SaveWaitingList1 and
    ''' SaveWaitingList2 each have their own delegate and args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveWaitingListCompletedEventHandler(ByVal sender As Object, ByVal e As SaveWaitingListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchClinicCompletedEventHandler(ByVal sender As Object, ByVal e As SearchClinicCompletedEventArgs)

    ''' <summary>
    ''' Daily appointment searches started one after another, for example while a user pages through
    ''' days, can finish out of order. Tag each call with a distinct userState and ignore
    ''' completions that do not match the most recent request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchDailyAppointmentsCompletedEventHandler(ByVal sender As Object, ByVal e As SearchDailyAppointmentsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchExternalSystemCompletedEventHandler(ByVal sender As Object, ByVal e As SearchExternalSystemCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchForDuplicatesCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForDuplicatesCompletedEventArgs)

    ''' <summary>
    ''' This search and SearchForDuplicates report separately. A screen that combines both result
    ''' sets has to keep state across the two handlers and merge only after both have fired.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchForDuplicatesInExternalSystemCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForDuplicatesInExternalSystemCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchOnSiteCompletedEventHandler(ByVal sender As Object, ByVal e As SearchOnSiteCompletedEventArgs)

    ''' <summary>
    ''' The statewide and on-site searches each deliver their own args type. Switching scope while
    ''' one is pending does not cancel it, so its completion still arrives and has to be told apart
    ''' by userState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchStatewideCompletedEventHandler(ByVal sender As Object, ByVal e As SearchStatewideCompletedEventArgs)

    ''' <summary>
    ''' This activation completes separately from SaveEBTHouseholdAccount. If activation requires
    ''' the saved account, start it from that save's handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SetEBTHouseholdAccountStatusActiveCompletedEventHandler(ByVal sender As Object, ByVal e As SetEBTHouseholdAccountStatusActiveCompletedEventArgs)

    ''' <summary>
    ''' Each batch step reports through its own delegate, so a chained sequence subscribes here
    ''' rather than reusing the LockHouseholdsForBatch handler. If this step fails and the handler
    ''' returns early, later steps, including the unlock calls, are not started.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SetParticipantsToBatchCompletedEventHandler(ByVal sender As Object, ByVal e As SetParticipantsToBatchCompletedEventArgs)

    ''' <summary>
    ''' XmlSerializer writes these members into the SOAP body as their names, not as the integers.
    ''' Renaming a member therefore changes the message, and the integer values matter only inside
    ''' this process. If the service sends a name missing from this list, XmlSerializer rejects the
    ''' whole response. A level added on the service side has to be added here as well.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://localhost/Wic.Services/ParticipantServices")> _
    Public Enum StateOfficeReportEnum As Integer

        ''' <summary>
        ''' Zero is the default of any unassigned variable or field of this type. A report level
        ''' left unset therefore reads as Agency rather than raising an error.
        ''' </summary>
        Agency = 0

        ''' <summary>
        ''' Converting the integer 1 with CType gives State. Visual Basic also converts integers
        ''' outside 0 to 5 without error, but XmlSerializer refuses to write such an unnamed value
        ''' and throws when the request is serialized.
        ''' </summary>
        State = 1

        ''' <summary>
        ''' Clinic is 2, one below All. Code that stores the level as an integer and converts it
        ''' back gets Clinic only while both ends use this same numbering.
        ''' </summary>
        Clinic = 2

        ''' <summary>
        ''' The numbers follow no scope order, since All sits at 3 between Clinic and Grantee. Test
        ''' members by equality. A range test such as level &lt; All takes in Agency, State and
        ''' Clinic but leaves out Grantee and FoodCenter.
        ''' </summary>
        All = 3

        ''' <summary>
        ''' Grantee sits at 4 because 3 is taken by All. A check such as [Enum].IsDefined before
        ''' sending catches stored integers that match none of the six members.
        ''' </summary>
        Grantee = 4

        ''' <summary>
        ''' FoodCenter is the highest value, 5. A loop or lookup table sized from Clinic, the last
        ''' of the first three members, misses it and Grantee.
        ''' </summary>
        FoodCenter = 5
    End Enum

    ''' <summary>
    ''' This name puts IsInUse after the subject, while the other in-use checks start with Is. A
    ''' search for the Is prefix therefore misses it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SurveyItemIsInUseCompletedEventHandler(ByVal sender As Object, ByVal e As SurveyItemIsInUseCompletedEventArgs)

    ''' <summary>
    ''' Two ToggleOnSite calls started back to back can complete in either order. A handler cannot
    ''' infer the final on-site state from which completion it saw last, so read the state back
    ''' after both have fired.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ToggleOnSiteCompletedEventHandler(ByVal sender As Object, ByVal e As ToggleOnSiteCompletedEventArgs)

    ''' <summary>
    ''' UnlockBatch is its own operation, separate from UnlockHousehold. If a lock was taken by
    ''' LockHouseholdsForBatch, the failure path of every later batch handler also has to start the
    ''' matching unlock, or the unlock never runs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UnlockBatchCompletedEventHandler(ByVal sender As Object, ByVal e As UnlockBatchCompletedEventArgs)

    ''' <summary>
    ''' Subscriptions added for each household unlock accumulate on the proxy. Removing the handler
    ''' with RemoveHandler inside itself keeps exactly one subscription alive for the next call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UnlockHouseholdCompletedEventHandler(ByVal sender As Object, ByVal e As UnlockHouseholdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateCertStepInCertHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCertStepInCertHistoryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateMidCertificationAssessmentCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMidCertificationAssessmentCompletedEventArgs)

    ''' <summary>
    ''' The per-participant batch update completes once per call. Code that starts it for many
    ''' participants has to count completions, failures included, before it moves on to UnlockBatch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateParticipantForBatchCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateParticipantForBatchCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateParticipantInVelvirexCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateParticipantInVelvirexCompletedEventArgs)

    ''' <summary>
    ''' The category update has its own args type, apart from SaveRiskFactors. Refresh any cached
    ''' category list only from this handler, after checking that the call succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateRiskFactorCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRiskFactorCategoriesCompletedEventArgs)

    ''' <summary>
    ''' If the waiting list profile update depends on the outcome of VerifyWaitingListCriteria,
    ''' start it from that check's handler rather than in parallel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateWLEligibilityProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWLEligibilityProfileCompletedEventArgs)

    ''' <summary>
    ''' This check reports on the criteria as they stood when the service answered. A
    ''' SaveWaitingList call should be started from this handler when its validity depends on that
    ''' answer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub VerifyWaitingListCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyWaitingListCriteriaCompletedEventArgs)

    ''' <summary>
    ''' As with SavePostPartumInfant, only the base AsyncCompletedEventArgs arrive here. A handler
    ''' that treats completion as success will report a transfer that failed on the service as
    ''' finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub XferParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
