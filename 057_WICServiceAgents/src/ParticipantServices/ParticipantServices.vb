' Declares the state and the public completion events of ParticipantServices, a SOAP client that
' inherits SoapHttpClientProtocol and talks to the ParticipantServicesSoap binding. For each web
' operation the class holds one private SendOrPostCallback field, named after the operation plus
' "OperationCompleted". It also holds one public event, named after the operation plus "Completed"
' and typed by a handler delegate of the matching name. Within these declarations the only link
' between a field and its event is that shared name stem, so renaming one side without the other
' breaks the pairing a reader relies on. Fields and events are instance members, so each client
' object keeps its own callbacks and its own subscribers. Option Strict Off lets this file use
' late binding and implicit narrowing conversions, while Option Explicit On still demands that
' every variable be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace ParticipantServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ParticipantServicesSoap", [Namespace]:="http://localhost/Wic.Services/ParticipantServices")>  _
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' ParticipantServices is a SOAP client for the ParticipantServicesSoap binding; it
        ''' inherits SoapHttpClientProtocol and so is also a Component, with Dispose available to
        ''' callers. Each field in this block holds one SendOrPostCallback per web operation.
        ''' SendOrPostCallback is a delegate taking a single Object and returning nothing, the type
        ''' that SynchronizationContext.Post and AsyncOperation.PostOperationCompleted accept. Every
        ''' field is Nothing until something assigns it. The class carries DebuggerStepThrough, so
        ''' stepping into its members in the debugger passes over them.
        ''' </summary>
        Private SaveApprovalExternalUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Approval and rejection of external updates report through different callbacks. Code that
        ''' must react to either outcome has to subscribe to both RejectExternalUpdatesCompleted and
        ''' SaveApprovalExternalUpdatesCompleted, because a handler on one never hears the other.
        ''' </summary>
        Private RejectExternalUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This availability check is declared like any other operation and has no tie to the
        ''' external-update fields around it. Nothing in these declarations makes a later external
        ''' call wait for, or depend on, the answer it brings back.
        ''' </summary>
        Private IsExternalSystemAvailableOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Fields are named after their operation plus "OperationCompleted", and each has a
        ''' matching "Completed" event further down. Both lists run in the same order. A new
        ''' operation needs an entry in both lists, and the names must follow the same pattern so
        ''' the pairing stays readable.
        ''' </summary>
        Private CompileListOfParticipantsWithoutExternalIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveExternalID and SaveExternalIDs, on the next field, are separate operations with
        ''' separate callbacks. A completion of one never reaches the other's event.
        ''' </summary>
        Private SaveExternalIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveExternalID and SaveExternalIDs both exist, so an AddHandler line that drops or adds
        ''' the final "s" still compiles and silently attaches to the other operation's event. Check
        ''' that letter at every subscription.
        ''' </summary>
        Private SaveExternalIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The material fields come in groups by lookup key: by ID, by name, by contact, and by
        ''' Statewicid. Each key has its own callback, so a change to one lookup leaves the others
        ''' untouched.
        ''' </summary>
        Private GetMaterialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Six names start with "GetMaterial": this one, the by-ID and by-name lookups, the two
        ''' contact reads and GetMaterialIDsInUse. A prefix search for GetMaterial returns all six,
        ''' and each has its own callback.
        ''' </summary>
        Private GetMaterialNameByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Name-by-ID on the previous field and ID-by-name here are mirror lookups. Swapping the
        ''' two names in a subscription compiles, since both events exist, but wires the handler to
        ''' the lookup that runs the other way.
        ''' </summary>
        Private GetMaterialIDByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Saving a material and saving a material contact (SaveMaterialContact, below) are
        ''' separate operations with separate fields. A handler for one is not told when the other
        ''' finishes.
        ''' </summary>
        Private SaveMaterialOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMaterialContact carries no key in its name, while the next field adds "ByStatewicid".
        ''' Only that suffix separates the two, and each completion arrives on its own event.
        ''' </summary>
        Private GetMaterialContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Written "Statewicid" here but "StateWicID" in the adjunctive-eligibility names. The
        ''' compiler treats the casings as one, so the difference matters only to a case-sensitive
        ''' text search, which would miss one form.
        ''' </summary>
        Private GetMaterialContactByStatewicidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delete, the save on the next field and the two gets above for material contacts each
        ''' finish on their own event. Nothing in these declarations orders a delete before a later
        ''' reload; any such order is left to the caller.
        ''' </summary>
        Private DeleteMaterialContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMaterialContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Adjunctive eligibility has a get and a save for the record itself and a separate set of
        ''' contact operations starting at GetAdjunctiveEligibilityContact. The record operations
        ''' and the contact operations never share a callback.
        ''' </summary>
        Private GetAdjunctiveEligibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveAdjunctiveEligibility is a prefix of SaveAdjunctiveEligibilityContact further down.
        ''' A text search for this name therefore also returns the contact save, though the two
        ''' complete on different events.
        ''' </summary>
        Private SaveAdjunctiveEligibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This unkeyed contact lookup is followed by three keyed ones that shorten the prefix to
        ''' "AdjElig". Together they give four ways to read a contact, each completing on a
        ''' different event.
        ''' </summary>
        Private GetAdjunctiveEligibilityContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The "AdjElig" spelling appears on this field, the next two and
        ''' GetAdjEligContactForHousehold further down. A search for the full word
        ''' "AdjunctiveEligibility" misses all four.
        ''' </summary>
        Private GetAdjEligContactByStateWicIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Keyed by household, like GetAdjEligContactForHousehold further down. The two differ by
        ''' "By" versus "For" and are different operations with different callbacks.
        ''' </summary>
        Private GetAdjEligContactByHouseholdIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lowercase "and" is part of the identifier. This name only extends
        ''' GetAdjEligContactByStateWicID by appending the screen date, so a prefix search for the
        ''' shorter name returns both.
        ''' </summary>
        Private GetAdjEligContactByStateWicIDandScreenDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAdjunctiveIDsFromContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the only save among the contact entries. The lookups above read through separate
        ''' callbacks, so a handler waiting for the save does not see a reload finish.
        ''' </summary>
        Private SaveAdjunctiveEligibilityContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so "EBT" and "Ebt" name the same thing to the
        ''' compiler. Any new member must differ from every existing one by more than letter case,
        ''' or the declaration will not compile.
        ''' </summary>
        Private LoadEBTHouseholdIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EbtResetBadPinCount and EBTResetPin, further down, are distinct operations with distinct
        ''' callbacks. They differ in wording, not only in case, which is why both can be declared.
        ''' </summary>
        Private EbtResetBadPinCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Load and Save of the EBT household account form a pair. SaveEBTHouseholdAccount on the
        ''' next field completes through a different event, so code that saves and then reloads has
        ''' to follow both.
        ''' </summary>
        Private LoadEBTHouseholdAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBTHouseholdAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetProxyData is a prefix of GetProxyDataHHChange on the next field. A prefix search for
        ''' the shorter name returns both, and each completes separately.
        ''' </summary>
        Private GetProxyDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProxyDataHHChangeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Proxy date of birth has its own get and save (next field), apart from the broader
        ''' GetProxyData lookups above.
        ''' </summary>
        Private GetProxyDOBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveProxyDOBOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Several signature operations exist under different names: this EBT card pair,
        ''' GetSignature, CheckForCurrentHouseholdRightsSignature, SaveRightsSignature,
        ''' SaveStaffESignature and SaveSignatureListItems. Each is its own entry, so a handler on
        ''' one signature event hears none of the others.
        ''' </summary>
        Private SaveEBTCardSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTCardSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The account balance load is separate from LoadEBTHouseholdAccount. Reading an account
        ''' and reading its balance complete on different events.
        ''' </summary>
        Private LoadEBTAccountBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBTBenefitMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ResolveEBTPending and ResolveEBTPendingVoid (next field) differ only by the "Void"
        ''' suffix. A prefix search for the shorter name returns both, and a subscription missing
        ''' the suffix attaches to this one.
        ''' </summary>
        Private ResolveEBTPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResolveEBTPendingVoidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Food instrument item details have a save here, a get further down, and EBT-pending
        ''' counterparts with their own get and delete. Each is a separate entry with its own event.
        ''' </summary>
        Private SaveFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Enrollees are read here by county and municipality and by GetEnrollees further down. The
        ''' two names share only the word "Enrollees" and complete on different events.
        ''' </summary>
        Private LoadEnrolleesByCountyMunicipalityOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This banking image read is distinct from GetMemberImage and GetMemberImageItems further
        ''' down, and from DeleteBatchMemberImage. Each image operation keeps its own callback.
        ''' </summary>
        Private GetWICBankingImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAdjEligContactForHousehold sits apart from the other adjunctive-eligibility fields,
        ''' among the EBT ones. Its position has no effect, because fields can appear in any order
        ''' within the class.
        ''' </summary>
        Private GetAdjEligContactForHouseholdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetEBTPendingHouseHolds and GetEbtPendingHouseholdsByHouseholdId are separate members
        ''' only because of the "ByHouseholdId" suffix. Adding a member named
        ''' GetEbtPendingHouseholds would clash with this one, since case is ignored.
        ''' </summary>
        Private GetEBTPendingHouseHoldsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A single organization is read here, all organizations through GetAllOrganizations and
        ''' program organizations through GetProgramOrganizations. That makes three names with three
        ''' callbacks.
        ''' </summary>
        Private GetOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This previous-certification check and the gestational diabetes one on the next field
        ''' share the "FromPreviousCert" ending, but they are separate operations.
        ''' </summary>
        Private IsRiskFactorFromPreviousCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lock-related operations are CheckForHouseholdLock, UnlockHousehold,
        ''' GetLockedHouseholds, LockHouseholdsForBatch and UnlockBatch. Each has its own callback
        ''' and event, so a handler on one is never told when another finishes.
        ''' </summary>
        Private CheckForHouseholdLockOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Unlocking one household is separate from UnlockBatch further down. A handler waiting for
        ''' a batch unlock is not called when a single household is unlocked.
        ''' </summary>
        Private UnlockHouseholdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reading the locked households is a separate call from CheckForHouseholdLock. A list
        ''' obtained here and a check made there complete independently, and nothing in these
        ''' declarations keeps them in step.
        ''' </summary>
        Private GetLockedHouseholdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two printer-tray lookups differ only in their suffixes "HexValue" and "RAWKIND". The
        ''' capitals in "RAWKIND" carry no meaning to the compiler, which would accept any casing in
        ''' a reference.
        ''' </summary>
        Private GetPrinterTrayHexValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPrinterTrayRAWKINDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPrintersForGivenStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is one of several in-use checks, each a separate operation: IsProgramInUse,
        ''' IsEducationTopicInUse, IsMedicalClinicInUse, IsMedicalProviderInUse,
        ''' IsOrganizationInUse, SurveyItemIsInUse and CheckInterviewAgencyRecordInUse.
        ''' SurveyItemIsInUse puts "Is" in the middle, so a search for names starting with "Is"
        ''' misses it.
        ''' </summary>
        Private IsProgramInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Spelled "Riskfactors" with a lowercase f, unlike the "RiskFactor" names elsewhere. The
        ''' compiler ignores the difference, but a case-sensitive search for "RiskFactor" skips this
        ''' field and its event.
        ''' </summary>
        Private HasChangeInRiskfactorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The name is used exactly as declared, grammar included. Its event adds "Completed" to
        ''' the same words.
        ''' </summary>
        Private DoesPregnantOrInfantHasMedicaidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetPostpartum is a prefix of this name, of GetPostpartumByStatewicid and of
        ''' GetPostpartumInfants. A subscription to GetPostpartumCompleted does not see any of those
        ''' finish.
        ''' </summary>
        Private GetPostpartumIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPostpartumOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' On-site and secondary education topics are read by separate operations, and both differ
        ''' from GetEducationTopics further down.
        ''' </summary>
        Private GetWorkOnSiteEducationTopicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSecondaryEducationTopicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateChildOrWomanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The interview agency package has a get and a save for its edit point and for its data,
        ''' four entries in all, plus GetNextInterviewAgencyValue and
        ''' CheckInterviewAgencyRecordInUse. Each completes on its own event, so saving data and
        ''' saving an edit point are tracked separately.
        ''' </summary>
        Private GetInterviewAgencyPackageEditPointOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInterviewAgencyPackageDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInterviewAgencyPackageDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInterviewAgencyPackageEditPointOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNextInterviewAgencyValueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMaterialIDsInUse sits here rather than with the material fields at the top. Order in
        ''' the list is not significant, and its event is still GetMaterialIDsInUseCompleted.
        ''' </summary>
        Private GetMaterialIDsInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The nutrition assessment block runs from this delete through
        ''' CheckForDuplicateNutritionAssessmentContact. Each of its entries has its own callback,
        ''' and none shares completion with another.
        ''' </summary>
        Private DeleteNutritionAssessmentContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetNextNutritionAssessmentValue matches GetNextInterviewAgencyValue in form. The two sit
        ''' in different blocks and complete separately.
        ''' </summary>
        Private GetNextNutritionAssessmentValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPreviousNutritionAssessmentAnswersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNutritionAssessmentContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reading the contacts list and checking for a duplicate contact are separate calls.
        ''' Nothing in these declarations makes a save wait for the duplicate check.
        ''' </summary>
        Private GetNutritionAssessmentContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNutritionAssessmentExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Existence and the risk-factor question are asked by separate operations. A handler on
        ''' GetNutritionAssessmentExistsCompleted is not told when this one finishes.
        ''' </summary>
        Private GetNutritionAssessmentHasRiskFactorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNutritionAssessmentQuickViewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckForDuplicateNutritionAssessmentContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckInterviewAgencyRecordInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cert history steps are created in one call ("Steps", plural) and updated one at a time
        ''' in the next ("Step", singular). GetCertHistoryControl reads separately, and all three
        ''' complete on their own events.
        ''' </summary>
        Private CreateCertStepsInCertHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateCertStepInCertHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertHistoryControlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The prescriptions report and its Rx expiration variant share the prefix
        ''' "GetMedicalPrescriptions". A search on that prefix returns both, but the full first name
        ''' does not match the second.
        ''' </summary>
        Private GetMedicalPrescriptionsReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CreateMidCertificationRecord and CreateMidCertificationRecord1 are two separate entries,
        ''' each with its own callback. Code that waits for one must subscribe to that exact event.
        ''' </summary>
        Private CreateMidCertificationRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The trailing "1" is part of the name and is kept as it stands. It is the only thing that
        ''' distinguishes this field, and its event, from the unsuffixed operation above.
        ''' </summary>
        Private CreateMidCertificationRecord1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMidCertAssessmentReportData abbreviates to "MidCert", while
        ''' GetMidCertificationAssessment on the next field spells the word out. A search for one
        ''' form misses the other.
        ''' </summary>
        Private GetMidCertAssessmentReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMidCertificationAssessmentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The repeated "GetGet" prefix is part of the identifier. The matching event carries the
        ''' same prefix, and subscribers must spell it that way.
        ''' </summary>
        Private GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The update pairs by name with the mid-certification assessment get above. They complete
        ''' on separate events, and nothing in these declarations orders them.
        ''' </summary>
        Private UpdateMidCertificationAssessmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportParticipationListDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipationVsEnrollmentReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWicParticipationPerFNS798OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveBfHistoryEntries uses "Bf", as does DeleteChildBfStopReason, while
        ''' DeleteBFContactTopic uses "BF". The compiler treats them alike, and only case-sensitive
        ''' searches see a difference.
        ''' </summary>
        Private SaveBfHistoryEntriesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetDuplicatePartCriteria and SaveDuplicatePartCriteria use the short form "Part", while
        ''' the neighbouring names spell out "Participant". A search for "DuplicateParticipant"
        ''' misses both criteria entries.
        ''' </summary>
        Private GetDuplicatePartCriteriaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDuplicateParticipantDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveDuplicateParticipants (plural) here and SaveDuplicateParticipant further down are
        ''' separate. A subscription that gets the final "s" wrong still compiles and attaches to
        ''' the other.
        ''' </summary>
        Private SaveDuplicateParticipantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDuplicatePartCriteriaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' FindDuplicateParticipants is one of several duplicate searches, alongside the
        ''' potential-duplicate reads below, SearchForDuplicates and
        ''' SearchForDuplicatesInExternalSystem. Each reports on its own event.
        ''' </summary>
        Private FindDuplicateParticipantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPotentialDuplicateParticipantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The ByKey and ByStateWicIDs variants extend the unkeyed name. A prefix search for
        ''' GetPotentialDuplicateParticipants therefore returns all three.
        ''' </summary>
        Private GetPotentialDuplicateParticipantsByKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This name ends in the plural "StateWicIDs", while GetDuplicateParticipantsByStateWicID
        ''' further down ends in the singular and also lacks "Potential". Both coexist, each with
        ''' its own callback.
        ''' </summary>
        Private GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDuplicateParticipantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDuplicateParticipantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDuplicateParticipantsByStateWicIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInitialContactsReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastfeedingInitiationReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNutritionAssessmentMismatchesCertificationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The waiting-list profile read and the eligibility profile update use different words,
        ''' "WaitingList" versus "WL". A search for "WaitingList" misses UpdateWLEligibilityProfile.
        ''' </summary>
        Private GetAllWaitingListProfilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPriorityWICStatusReferencesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateWLEligibilityProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SurveyItemIsInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRiskFactorCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Is and Set for the EBT household account status form a check-and-change pair with
        ''' separate callbacks. Nothing in these declarations runs the check before the set.
        ''' </summary>
        Private IsEBTHouseholdAccountStatusActiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetEBTHouseholdAccountStatusActiveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The batch entries run from here to DeleteBatchMemberImage, with LockHouseholdsForBatch
        ''' just after. GetMailCitiesByLocation sits among them but shares no part of their names.
        ''' </summary>
        Private GetParticipantsForBatchPreprocessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetParticipantsForBatch is a prefix of GetParticipantsForBatchPreprocess above. A prefix
        ''' search for it returns both, and a subscription missing "Preprocess" attaches to this
        ''' one.
        ''' </summary>
        Private GetParticipantsForBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMailCitiesByLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set, Update and Delete for batch participants each complete on their own event. A
        ''' handler on one sees nothing of the others.
        ''' </summary>
        Private SetParticipantsToBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateParticipantForBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteParticipantForBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UnlockBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Deleting a batch member image is separate from DeleteMemberImage further down. The
        ''' "Batch" in the middle of the name is what sets them apart.
        ''' </summary>
        Private DeleteBatchMemberImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' LockHouseholdsForBatch and UnlockBatch sit next to the other batch operations, but each
        ''' completes through its own callback. Ordering between the lock and the unlock is left to
        ''' whoever calls them.
        ''' </summary>
        Private LockHouseholdsForBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EBTResetPin is separate from EbtResetBadPinCount above, even though both names concern a
        ''' PIN. A handler attached to one does not see the other finish.
        ''' </summary>
        Private EBTResetPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Clinic caseload has a get and a save here and list items at the end of the field list.
        ''' The agency caseload entries near the end mirror this with their own callbacks.
        ''' </summary>
        Private GetClinicCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClinicCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCheckPickupListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPendingTerminationNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHouseholdAddressLabelsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Spelled "Remainder" as it stands, and subscribers use that spelling.
        ''' </summary>
        Private GetNonParticipationRemainderNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPendingCertificationListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationIneligibiliyNoticesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Health facility, income eligibility amount and medical home each have a save here and a
        ''' delete a few fields down, in the same order. A save and a delete of the same record
        ''' complete on different events.
        ''' </summary>
        Private SaveHealthFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveIncomeEligibilityAmountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMedicalHomeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' State use captions are saved here, read by GetStateUseCaptions, deleted by
        ''' DeleteStateUseCaption and confirmed by DeleteConfirmStateUseCaption. That is four
        ''' separate entries, each with its own event.
        ''' </summary>
        Private SaveStateUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteHealthFacilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteIncomeEligibilityAmountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMedicalHomeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStateUseCaptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAllStateUseCodes has no caption counterpart named "GetAll", because the caption read
        ''' is GetStateUseCaptions. A search for "GetAllStateUse" finds only codes.
        ''' </summary>
        Private GetAllStateUseCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Program has Save, Delete and Edit as three separate entries. Edit is not a variant of
        ''' Save here and completes on its own event.
        ''' </summary>
        Private SaveProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EditProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These deletes for organization, medical clinic and medical provider each have an in-use
        ''' check further down. Nothing in these declarations runs the check before the delete; that
        ''' order belongs to the caller.
        ''' </summary>
        Private DeleteOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMedicalClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMedicalProviderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The education topic check, delete and save appear in that order here. The check is a
        ''' separate call whose answer reaches only IsEducationTopicInUseCompleted.
        ''' </summary>
        Private IsEducationTopicInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteEducationTopicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEducationTopicOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Fixed location list items and BF contact topics each have a delete here and a save two
        ''' fields later. Their reads are GetFixedLocationListItems and GetBFContactTopics further
        ''' down.
        ''' </summary>
        Private DeleteFixedLocationListItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteBFContactTopicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFixedLocationListItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBFContactTopicOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveInitialContact is singular and GetInitialContacts, further down, is plural.
        ''' GetInitialContactsReportData is a third, separate entry.
        ''' </summary>
        Private SaveInitialContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAllRiskFactorReferencesActive extends this name, so a prefix search returns both.
        ''' GetRiskFactorReferences further down, without "All", is a third separate read.
        ''' </summary>
        Private GetAllRiskFactorReferencesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllRiskFactorReferencesActiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRiskFactorReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRiskFactorReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Age category has a save, a get (plural "Categories") and a delete.
        ''' GetDietIntakeAgeCategory further down is a separate read with its own event.
        ''' </summary>
        Private SaveAgeCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgeCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAgeCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteStateUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteStateUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFixedLocationListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHealthFacilitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveStateUseCode comes after the delete for the same record in this list. Declaration
        ''' order has no effect on when either runs.
        ''' </summary>
        Private SaveStateUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Three entries carry "GS": a control save and a get and save of a household ID change.
        ''' "GS" is used as it stands, and each entry has its own callback.
        ''' </summary>
        Private SaveGSControlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveGSChangeHouseholdId and GetGSChangeHouseholdId differ only in their verb.
        ''' GetHouseholdIdChanges further down is a separate read.
        ''' </summary>
        Private SaveGSChangeHouseholdIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGSChangeHouseholdIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Medical home list items are read here, while the medical home save and delete sit
        ''' earlier in the list and complete on their own events.
        ''' </summary>
        Private GetMedicalHomeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllOrganizationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Clinics and providers each have a plural list read and a singular read, two fields
        ''' apart. A subscription that drops the trailing "s" still compiles and attaches to the
        ''' other read.
        ''' </summary>
        Private GetMedicalClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMedicalProvidersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMedicalClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMedicalProviderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsMedicalClinicInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This check sits between the clinic and provider in-use checks but begins with "Does"
        ''' rather than "Is". A search for "Is...InUse" names misses it.
        ''' </summary>
        Private DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsMedicalProviderInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Organization, medical clinic and medical provider saves are followed by local use
        ''' caption and code saves. Each completes on its own event.
        ''' </summary>
        Private SaveOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMedicalClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMedicalProviderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLocalUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLocalUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Local use codes and captions have get, save, delete and delete-confirm entries spread
        ''' through this list. The Get forms are plural and the others singular.
        ''' </summary>
        Private GetLocalUseCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLocalUseCaptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProgramOrganizationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Agency and clinic program locations are read by separate entries.
        ''' GetAgencyProgramLocationListItems further down is a third, and a prefix search for
        ''' "GetAgencyProgramLocation" returns both agency reads.
        ''' </summary>
        Private GetAgencyProgramLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClinicProgramLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckForMissingLADCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUSDADataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckUSDADatabaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteLocalUseCaption comes before the DeleteConfirm block and DeleteLocalUseCode after
        ''' it. Both plain deletes report on their own events, not through the confirm entries.
        ''' </summary>
        Private DeleteLocalUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each Delete operation for state and local use captions and codes has a matching
        ''' DeleteConfirm operation, with its own callback and its own event.
        ''' </summary>
        Private DeleteConfirmStateUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteConfirmStateUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteConfirmLocalUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteConfirmLocalUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteLocalUseCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsOrganizationInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteIncompleteCert uses the short form "Cert", as do the cert history entries. A
        ''' search for "Certification" misses it.
        ''' </summary>
        Private DeleteIncompleteCertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stop reasons are deleted for a child and for a postpartum infant by separate entries.
        ''' GetChildBfStopReasons, two fields down, reads with its own callback.
        ''' </summary>
        Private DeleteChildBfStopReasonOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePostpartumInfantBfStopReasonOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChildBfStopReasonsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This single pending termination notice read differs from
        ''' GetPendingTerminationNoticeListItems above only by the trailing "ListItems". A prefix
        ''' search for this name returns both.
        ''' </summary>
        Private GetPendingTerminationNoticeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The rights-signature check and SaveRightsSignature (next field) are separate calls.
        ''' Nothing in these declarations makes the save depend on the check's answer.
        ''' </summary>
        Private CheckForCurrentHouseholdRightsSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRightsSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadUnduplicatedReportedParticipantDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Address labels are read for a household and for a member here, and
        ''' GetHouseholdAddressLabels earlier is a third entry. "ForHousehold" and
        ''' "HouseholdAddress" use the same words in a different order.
        ''' </summary>
        Private GetAddressLabelsForHouseholdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressLabelsForMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RiskFactorSearch starts with a noun, unlike the Search names elsewhere (SearchClinic,
        ''' SearchOnSite, SearchStatewide), so it sorts apart from them.
        ''' </summary>
        Private RiskFactorSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStateProgramsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyProgramLocationListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Referrals are read here, referral contacts saved in SaveReferralContacts and referrals
        ''' deleted in DeleteReferrals. GetReferralContacts, GetOtherReferralContacts,
        ''' GetReferralItems, GetReferralPrograms, GetWicReferrals and GetPeerCounselorReferrals are
        ''' further separate reads.
        ''' </summary>
        Private GetReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveReferralContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIneligibilityNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The participant read with alerts and the summary-info read are distinct from
        ''' GetParticipant further down. Each of the three completes on its own event.
        ''' </summary>
        Private GetParticipantWithAlertsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantSummaryInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SavePregnancy and SavePostpartum each have reads further down, including "ByStatewicid"
        ''' forms. Save and read for the same record report on different events.
        ''' </summary>
        Private SavePregnancyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePostpartumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStaffActivityReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEducationContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutreachAgenciesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetEBAccount and SaveEBAccount use "EB", not "EBT", so a search for "EBT" misses them.
        ''' </summary>
        Private GetEBAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The EBT-pending entries use "Ebt", while many others use "EBT". The compiler accepts
        ''' either, but case-sensitive searches split them into two groups.
        ''' </summary>
        Private GetEbtPendingFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the key-specific counterpart of GetEBTPendingHouseHolds. The two names differ
        ''' only by the "ByHouseholdId" suffix, so that suffix must stay for both members to
        ''' coexist.
        ''' </summary>
        Private GetEbtPendingHouseholdsByHouseholdIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two EBT-pending deletes mirror the two pending reads above. Deleting and reading
        ''' report on different events, and nothing in these declarations orders them.
        ''' </summary>
        Private DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteEbtPendingHouseholdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Card account, card history and transaction history are three separate reads.
        ''' GetActiveEBTCardAccount further down puts "Active" after "Get", so a prefix search for
        ''' GetEBTCardAccount does not return it.
        ''' </summary>
        Private GetEBTCardAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTCardHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTTransactionHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasOutstandingChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQUALATIATransactionTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActiveEBTCardAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveEBTCardAccount pairs with the card-account gets above. The next field,
        ''' SaveEBAccount, looks similar but drops the "T" and the word "Card".
        ''' </summary>
        Private SaveEBTCardAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HouseholdHasAnActiveCertificationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the longest name in this part of the list. The event and handler type repeat it
        ''' with "Completed" and "CompletedEventHandler" appended.
        ''' </summary>
        Private IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SearchForDuplicates, further down, is a prefix of this name, so a prefix search for the
        ''' shorter name returns both. SearchExternalSystem is a third entry.
        ''' </summary>
        Private SearchForDuplicatesInExternalSystemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMoreParticipantInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DetermineSDUP and DetermineAutomaticUpdates share the "Determine" verb.
        ''' SaveAutomaticExternalUpdates further down is a separate save.
        ''' </summary>
        Private DetermineSDUPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DetermineAutomaticUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertNewParticipantAndReturnDCNOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The name is used exactly as declared. Its event below repeats it letter for letter, and
        ''' subscribers bind to that spelling.
        ''' </summary>
        Private UpdateParticipantInVelvirexOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchExternalSystemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The four "Scenerio" operations, two Dup and two UnDup with suffixes 1 and 2, each have
        ''' their own callback. The spelling of "Scenerio" has to match on every field and event
        ''' that uses it.
        ''' </summary>
        Private SaveDupScenerio1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDupScenerio2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUnDupScenerio1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUnDupScenerio2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAutomaticExternalUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveRiskFactorThreshold (singular) and SaveRiskFactorThresholds, a few fields down, are
        ''' separate. A subscription that gets the final "s" wrong still compiles and binds to the
        ''' other.
        ''' </summary>
        Private SaveRiskFactorThresholdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCertificationHistory is not GetCertHistoryControl or the cert-history step entries.
        ''' Those use "Cert" and complete separately.
        ''' </summary>
        Private GetCertificationHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadBMIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRiskFactorThresholdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The searches for clinic, on-site, daily appointments and statewide are separate
        ''' operations. SaveStaffESignature sits between them with no connection beyond position.
        ''' </summary>
        Private SearchClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveStaffESignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchOnSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchDailyAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchStatewideOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ToggleOnSite, GetOnsiteList and ClearOnSiteList act on the on-site list under three
        ''' names. "Onsite" and "OnSite" differ only by case, which the compiler ignores.
        ''' </summary>
        Private ToggleOnSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOnsiteListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetXferHistory and XferParticipant use "Xfer" as it stands. CreditGroupClass and
        ''' ClearOnSiteList sit between them.
        ''' </summary>
        Private GetXferHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreditGroupClassOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearOnSiteListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private XferParticipantOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Names beginning "GetCertification" include RiskFactors, MinFDTU, ByStartDate, History,
        ''' Detail, SummaryListItems and NoticeItems. Each is a separate entry with its own event,
        ''' and the effective-date read starts with "GetCert" instead.
        ''' </summary>
        Private GetCertificationRiskFactorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationMinFDTUOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The spelling "Psuedo" here differs from "Pseudo" in CreatePseudoCertification. A text
        ''' search for one spelling will miss the other.
        ''' </summary>
        Private GetCertEffectiveDateForPsuedoCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationByStartDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMember and GetMemberAlerts differ only by the suffix. GetHouseholdAlerts, SaveAlert
        ''' and DeleteAlert further down each complete on their own events.
        ''' </summary>
        Private GetMemberAlertsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorReferencesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CertifyFromVocOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHealthNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMemberImage is a prefix of GetMemberImageItems. SaveMemberImage and DeleteMemberImage
        ''' below complete on their own events.
        ''' </summary>
        Private GetMemberImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberImageItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHouseholdAlertsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMemberImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveHealthNoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMemberImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AssignRiskFactors and SaveRiskFactors further down are different entries with different
        ''' verbs. A handler on one is not called for the other.
        ''' </summary>
        Private AssignRiskFactorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPregnancyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The pregnancy and postpartum reads by state ID use "Statewicid", matching the material
        ''' contact lookup rather than the "StateWicID" spelling elsewhere.
        ''' </summary>
        Private GetPregnancyByStatewicidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPostpartumByStatewicidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' "HouseHold" has a capital H here. GetHouseholdMembers a few fields down is a separate
        ''' operation because of "Other", not because of the case.
        ''' </summary>
        Private GetOtherHouseHoldMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Spelled "Historys" as it stands. The event adds "Completed" to that spelling.
        ''' </summary>
        Private GetHouseholdHistorysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCertificationSummaryListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetHouseholdMembers, GetHouseholdChildren and GetHousehold are three separate reads.
        ''' GetGetHouseholdMembersWithMidCertDueDateWithinPeriod is a fourth that a prefix search
        ''' for "GetHouseholdMembers" will not find, because of the doubled verb.
        ''' </summary>
        Private GetHouseholdMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHouseholdChildrenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveHousehold and SaveParticipant are separate saves, and SaveHouseholdChange and the
        ''' member saves further down are more. Each has its own event.
        ''' </summary>
        Private SaveHouseholdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveParticipantOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Income contacts have a member list read, a read by date, a save and a create. Save and
        ''' Create are separate entries, so a handler on SaveIncomeContactCompleted is not told when
        ''' a create finishes.
        ''' </summary>
        Private GetMemberIncomeContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIncomeContactByDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveIncomeContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateIncomeContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Spelled "Pseudo", unlike GetCertEffectiveDateForPsuedoCert. Keep both spellings in mind
        ''' when searching for related members.
        ''' </summary>
        Private CreatePseudoCertificationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Possible children and possible mothers are read separately, and each completes on its
        ''' own event.
        ''' </summary>
        Private GetPossibleChildrenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPossibleMothersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCertificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChildOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Written "CateGories" with a capital G. A reference written "GetFoodCategories" compiles
        ''' to the same member, because case is ignored.
        ''' </summary>
        Private GetFoodCateGoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveMember and SaveMembers, on the next field, are separate operations. Their
        ''' completions arrive on different events.
        ''' </summary>
        Private SaveMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveAnthropContact, SaveBloodwork and the immunization entries are separate saves.
        ''' GetDelayedBloodWorkListItems further down capitalizes "Work", which the compiler
        ''' ignores.
        ''' </summary>
        Private SaveAnthropContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBloodworkOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Immunization dose, education contact and peer counselor referral each have a save and a
        ''' delete next to each other. The peer counselor entries add a plural get between the two.
        ''' </summary>
        Private SaveImmunizationDoseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteImmunizationDoseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEducationContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteEducationContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePeerCounselorReferralOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPeerCounselorReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePeerCounselorReferralOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteGoalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveGoalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEducationTopicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFContactTopicsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Diet intake has an age-category read, a save and a contact read, spread over several
        ''' fields. GetAgeCategories earlier is a separate read.
        ''' </summary>
        Private GetDietIntakeAgeCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInitialContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDietIntakeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStateProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveApplicantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDietIntakeContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchForDuplicatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' VerifyWaitingListCriteria is separate from the waiting-list reads and saves below.
        ''' Nothing in these declarations makes a save wait for this check.
        ''' </summary>
        Private VerifyWaitingListCriteriaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetOldHouseholdId, GetHouseholdIdChanges and GetExistingHouseholds are distinct
        ''' household reads, and each reports on its own event.
        ''' </summary>
        Private GetOldHouseholdIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHouseholdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWaitingListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveWaitingList, SaveWaitingList1 and SaveWaitingList2 are three distinct entries. Each
        ''' has its own callback and its own event, and only the numeric suffix tells them apart.
        ''' </summary>
        Private SaveWaitingListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveWaitingList1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveWaitingList2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteWaitingListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This name shares "GetWaitingList" with GetWaitingListItems, but a prefix search for
        ''' GetWaitingListItems does not return it, because "Activation" comes before "ListItems".
        ''' </summary>
        Private GetWaitingListActivationListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLowestUnservedPriorityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHouseholdIdChangesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExistingHouseholdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetTerminationNoticeListItems has no "Pending" in its name.
        ''' GetPendingTerminationNoticeListItems earlier is a different operation.
        ''' </summary>
        Private GetTerminationNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveHouseholdChangeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveChildOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSignatureListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Postpartum infants are read here, deleted by DeletePostpartumInfant and saved by
        ''' SavePostPartumInfant. All three report on different events.
        ''' </summary>
        Private GetPostpartumInfantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMaximumPriorityCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Certification notice items, ineligibility notices and the ineligibility notice list
        ''' items earlier are separate reads with separate events.
        ''' </summary>
        Private GetCertificationNoticeItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIneligibilityNoticesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePostpartumInfantOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The capital P in "PostPartum" here differs from SavePostpartum and GetPostpartumInfants.
        ''' Case is ignored, so they still resolve as different members only because the rest of
        ''' each name differs.
        ''' </summary>
        Private SavePostPartumInfantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIneligibleMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' "Partcipants" is used as it stands. The Summary variant on the next field extends the
        ''' name, so a prefix search returns both.
        ''' </summary>
        Private GetHighRiskPartcipantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHighRiskPartcipantsSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetWicReferrals and GetReferringAgencies are separate from the referral group earlier.
        ''' GetOutreachAgencies is another agency read with its own event.
        ''' </summary>
        Private GetWicReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferringAgenciesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantInsurancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEnrolleesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetIncomeEligibilityAmounts reads in the plural, while the save and delete earlier are
        ''' singular.
        ''' </summary>
        Private GetIncomeEligibilityAmountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRiskFactorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetWaitingPriorities, GetLowestUnservedPriority, GetMaximumPriorityCode and
        ''' GetPriorityWICStatusReferences all concern priority by name, but they are separate
        ''' entries.
        ''' </summary>
        Private GetWaitingPrioritiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferralProgramsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferralItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferralContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOtherReferralContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvestigationResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInvestigationCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDelayedBloodWorkListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientSummaryByServiceTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Agency caseload has a save, a get and list items. GetClinicCaseLoadListItems, the last
        ''' field, belongs to the clinic set rather than the agency set.
        ''' </summary>
        Private SaveAgencyCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyCaseLoadListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClinicCaseLoadListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A Boolean field, so it holds False until something assigns it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Each event is declared with its own named handler delegate. Visual Basic gives every
        ''' event a hidden field called the event name plus "Event", so a member such as
        ''' SaveMemberCompletedEvent would clash with it. RaiseEvent does nothing when no handler is
        ''' attached. Handlers run in the order they were added, and an exception thrown by one
        ''' stops the handlers after it. Events belong to the instance, so handlers attached to one
        ''' ParticipantServices object never fire for another.
        ''' </summary>
        Public Event SaveApprovalExternalUpdatesCompleted As SaveApprovalExternalUpdatesCompletedEventHandler
        
        ''' <summary>
        ''' A handler is attached with AddHandler RejectExternalUpdatesCompleted, AddressOf
        ''' SomeMethod, and the method must match the signature of
        ''' RejectExternalUpdatesCompletedEventHandler. Outside code can only add or remove
        ''' handlers; only code inside ParticipantServices can raise the event.
        ''' </summary>
        Public Event RejectExternalUpdatesCompleted As RejectExternalUpdatesCompletedEventHandler
        
        ''' <summary>
        ''' A handler added twice runs twice per raise. RemoveHandler with the same method removes
        ''' one copy, and removing a handler that was never added does nothing.
        ''' </summary>
        Public Event IsExternalSystemAvailableCompleted As IsExternalSystemAvailableCompletedEventHandler
        
        ''' <summary>
        ''' A subscriber stays reachable for as long as this client object is, because the event
        ''' holds a delegate to it. Remove handlers when the subscriber is finished if the client
        ''' outlives it.
        ''' </summary>
        Public Event CompileListOfParticipantsWithoutExternalIDCompleted As CompileListOfParticipantsWithoutExternalIDCompletedEventHandler
        
        ''' <summary>
        ''' A Handles clause for this event needs a WithEvents variable of type ParticipantServices.
        ''' Assigning a new object to that variable detaches the handlers from the old object and
        ''' attaches them to the new one.
        ''' </summary>
        Public Event SaveExternalIDCompleted As SaveExternalIDCompletedEventHandler
        
        Public Event SaveExternalIDsCompleted As SaveExternalIDsCompletedEventHandler
        
        ''' <summary>
        ''' RemoveHandler with AddressOf on the same method detaches a handler. A lambda passed to
        ''' AddHandler can only be removed through a variable holding the very delegate that was
        ''' added.
        ''' </summary>
        Public Event GetMaterialCompleted As GetMaterialCompletedEventHandler
        
        Public Event GetMaterialNameByIDCompleted As GetMaterialNameByIDCompletedEventHandler
        
        Public Event GetMaterialIDByNameCompleted As GetMaterialIDByNameCompletedEventHandler
        
        Public Event SaveMaterialCompleted As SaveMaterialCompletedEventHandler
        
        Public Event GetMaterialContactCompleted As GetMaterialContactCompletedEventHandler
        
        Public Event GetMaterialContactByStatewicidCompleted As GetMaterialContactByStatewicidCompletedEventHandler
        
        Public Event DeleteMaterialContactCompleted As DeleteMaterialContactCompletedEventHandler
        
        Public Event SaveMaterialContactCompleted As SaveMaterialContactCompletedEventHandler
        
        ''' <summary>
        ''' RaiseEvent for this event is allowed in any Partial part of ParticipantServices, since
        ''' all parts form one class. Code in any other class, including a class derived from it,
        ''' cannot raise it.
        ''' </summary>
        Public Event GetAdjunctiveEligibilityCompleted As GetAdjunctiveEligibilityCompletedEventHandler
        
        Public Event SaveAdjunctiveEligibilityCompleted As SaveAdjunctiveEligibilityCompletedEventHandler
        
        Public Event GetAdjunctiveEligibilityContactCompleted As GetAdjunctiveEligibilityContactCompletedEventHandler
        
        ''' <summary>
        ''' Subscribers may write this event as "GetAdjEligContactByStatewicidCompleted" or in any
        ''' other casing, and Visual Basic resolves all of them to the same event.
        ''' </summary>
        Public Event GetAdjEligContactByStateWicIDCompleted As GetAdjEligContactByStateWicIDCompletedEventHandler
        
        Public Event GetAdjEligContactByHouseholdIdCompleted As GetAdjEligContactByHouseholdIdCompletedEventHandler
        
        Public Event GetAdjEligContactByStateWicIDandScreenDateCompleted As GetAdjEligContactByStateWicIDandScreenDateCompletedEventHandler
        
        Public Event GetAdjunctiveIDsFromContactsCompleted As GetAdjunctiveIDsFromContactsCompletedEventHandler
        
        Public Event SaveAdjunctiveEligibilityContactCompleted As SaveAdjunctiveEligibilityContactCompletedEventHandler
        
        Public Event LoadEBTHouseholdIDCompleted As LoadEBTHouseholdIDCompletedEventHandler
        
        ''' <summary>
        ''' The event name follows its field: "EbtResetBadPinCount" plus "Completed". Keep the two
        ''' names in step so the pairing stays easy to read.
        ''' </summary>
        Public Event EbtResetBadPinCountCompleted As EbtResetBadPinCountCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run on whatever thread raises the event. Nothing in this declaration moves the
        ''' call to a particular thread.
        ''' </summary>
        Public Event LoadEBTHouseholdAccountCompleted As LoadEBTHouseholdAccountCompletedEventHandler
        
        Public Event SaveEBTHouseholdAccountCompleted As SaveEBTHouseholdAccountCompletedEventHandler
        
        Public Event GetProxyDataCompleted As GetProxyDataCompletedEventHandler
        
        Public Event GetProxyDataHHChangeCompleted As GetProxyDataHHChangeCompletedEventHandler
        
        Public Event GetProxyDOBCompleted As GetProxyDOBCompletedEventHandler
        
        Public Event SaveProxyDOBCompleted As SaveProxyDOBCompletedEventHandler
        
        Public Event SaveEBTCardSignatureCompleted As SaveEBTCardSignatureCompletedEventHandler
        
        Public Event GetEBTCardSignatureCompleted As GetEBTCardSignatureCompletedEventHandler
        
        Public Event LoadEBTAccountBalanceCompleted As LoadEBTAccountBalanceCompletedEventHandler
        
        Public Event SaveEBTBenefitMessageCompleted As SaveEBTBenefitMessageCompletedEventHandler
        
        ''' <summary>
        ''' A handler on ResolveEBTPendingCompleted is not called when the Void variant finishes.
        ''' Subscribe to ResolveEBTPendingVoidCompleted as well if both outcomes matter.
        ''' </summary>
        Public Event ResolveEBTPendingCompleted As ResolveEBTPendingCompletedEventHandler
        
        Public Event ResolveEBTPendingVoidCompleted As ResolveEBTPendingVoidCompletedEventHandler
        
        Public Event SaveFoodInstrumentItemDetailsCompleted As SaveFoodInstrumentItemDetailsCompletedEventHandler
        
        Public Event LoadEnrolleesByCountyMunicipalityCompleted As LoadEnrolleesByCountyMunicipalityCompletedEventHandler
        
        Public Event GetWICBankingImageCompleted As GetWICBankingImageCompletedEventHandler
        
        Public Event GetAdjEligContactForHouseholdCompleted As GetAdjEligContactForHouseholdCompletedEventHandler
        
        ''' <summary>
        ''' This event and GetEbtPendingHouseholdsByHouseholdIdCompleted are told apart only by the
        ''' "ByHouseholdId" suffix, because case is not significant.
        ''' </summary>
        Public Event GetEBTPendingHouseHoldsCompleted As GetEBTPendingHouseHoldsCompletedEventHandler
        
        Public Event GetOrganizationCompleted As GetOrganizationCompletedEventHandler
        
        Public Event IsRiskFactorFromPreviousCertCompleted As IsRiskFactorFromPreviousCertCompletedEventHandler
        
        Public Event IsGestationalDiabetesColumnSetFromPreviousCertCompleted As IsGestationalDiabetesColumnSetFromPreviousCertCompletedEventHandler
        
        Public Event CheckForHouseholdLockCompleted As CheckForHouseholdLockCompletedEventHandler
        
        Public Event UnlockHouseholdCompleted As UnlockHouseholdCompletedEventHandler
        
        Public Event GetLockedHouseholdsCompleted As GetLockedHouseholdsCompletedEventHandler
        
        Public Event GetPrinterTrayHexValueCompleted As GetPrinterTrayHexValueCompletedEventHandler
        
        Public Event GetPrinterTrayRAWKINDCompleted As GetPrinterTrayRAWKINDCompletedEventHandler
        
        Public Event GetPrintersForGivenStateCompleted As GetPrintersForGivenStateCompletedEventHandler
        
        Public Event GetSignatureCompleted As GetSignatureCompletedEventHandler
        
        ''' <summary>
        ''' Handlers for the in-use checks are attached one event at a time. No shared event fires
        ''' for every "InUse" operation.
        ''' </summary>
        Public Event IsProgramInUseCompleted As IsProgramInUseCompletedEventHandler
        
        Public Event HasChangeInRiskfactorsCompleted As HasChangeInRiskfactorsCompletedEventHandler
        
        Public Event DoesPregnantOrInfantHasMedicaidCompleted As DoesPregnantOrInfantHasMedicaidCompletedEventHandler
        
        Public Event GetPostpartumIdCompleted As GetPostpartumIdCompletedEventHandler
        
        Public Event GetPostpartumCompleted As GetPostpartumCompletedEventHandler
        
        Public Event GetWorkOnSiteEducationTopicsCompleted As GetWorkOnSiteEducationTopicsCompletedEventHandler
        
        Public Event GetSecondaryEducationTopicsCompleted As GetSecondaryEducationTopicsCompletedEventHandler
        
        Public Event CreateChildOrWomanCompleted As CreateChildOrWomanCompletedEventHandler
        
        Public Event GetInterviewAgencyPackageEditPointCompleted As GetInterviewAgencyPackageEditPointCompletedEventHandler
        
        Public Event GetInterviewAgencyPackageDataCompleted As GetInterviewAgencyPackageDataCompletedEventHandler
        
        Public Event SaveInterviewAgencyPackageDataCompleted As SaveInterviewAgencyPackageDataCompletedEventHandler
        
        Public Event SaveInterviewAgencyPackageEditPointCompleted As SaveInterviewAgencyPackageEditPointCompletedEventHandler
        
        Public Event GetNextInterviewAgencyValueCompleted As GetNextInterviewAgencyValueCompletedEventHandler
        
        Public Event GetMaterialIDsInUseCompleted As GetMaterialIDsInUseCompletedEventHandler
        
        Public Event DeleteNutritionAssessmentContactCompleted As DeleteNutritionAssessmentContactCompletedEventHandler
        
        Public Event GetNextNutritionAssessmentValueCompleted As GetNextNutritionAssessmentValueCompletedEventHandler
        
        Public Event GetPreviousNutritionAssessmentAnswersCompleted As GetPreviousNutritionAssessmentAnswersCompletedEventHandler
        
        Public Event SaveNutritionAssessmentContactCompleted As SaveNutritionAssessmentContactCompletedEventHandler
        
        Public Event GetNutritionAssessmentContactsCompleted As GetNutritionAssessmentContactsCompletedEventHandler
        
        Public Event GetNutritionAssessmentExistsCompleted As GetNutritionAssessmentExistsCompletedEventHandler
        
        Public Event GetNutritionAssessmentHasRiskFactorsCompleted As GetNutritionAssessmentHasRiskFactorsCompletedEventHandler
        
        Public Event GetNutritionAssessmentQuickViewCompleted As GetNutritionAssessmentQuickViewCompletedEventHandler
        
        Public Event CheckForDuplicateNutritionAssessmentContactCompleted As CheckForDuplicateNutritionAssessmentContactCompletedEventHandler
        
        Public Event CheckInterviewAgencyRecordInUseCompleted As CheckInterviewAgencyRecordInUseCompletedEventHandler
        
        ''' <summary>
        ''' Step creation and step update raise different events. A handler meant to track cert
        ''' history changes has to be attached to both.
        ''' </summary>
        Public Event CreateCertStepsInCertHistoryCompleted As CreateCertStepsInCertHistoryCompletedEventHandler
        
        Public Event UpdateCertStepInCertHistoryCompleted As UpdateCertStepInCertHistoryCompletedEventHandler
        
        Public Event GetCertHistoryControlCompleted As GetCertHistoryControlCompletedEventHandler
        
        Public Event GetMedicalPrescriptionsReportDataCompleted As GetMedicalPrescriptionsReportDataCompletedEventHandler
        
        Public Event GetMedicalPrescriptionsRxExpirationReportDataCompleted As GetMedicalPrescriptionsRxExpirationReportDataCompletedEventHandler
        
        Public Event CreateMidCertificationRecordCompleted As CreateMidCertificationRecordCompletedEventHandler
        
        ''' <summary>
        ''' This event belongs to the suffixed operation only. Handlers on
        ''' CreateMidCertificationRecordCompleted are not raised for it.
        ''' </summary>
        Public Event CreateMidCertificationRecord1Completed As CreateMidCertificationRecord1CompletedEventHandler
        
        Public Event GetMidCertAssessmentReportDataCompleted As GetMidCertAssessmentReportDataCompletedEventHandler
        
        Public Event GetMidCertificationAssessmentCompleted As GetMidCertificationAssessmentCompletedEventHandler
        
        ''' <summary>
        ''' The double "GetGet" matches its field. Subscribers must use this exact spelling.
        ''' </summary>
        Public Event GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompleted As GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEventHandler
        
        Public Event UpdateMidCertificationAssessmentCompleted As UpdateMidCertificationAssessmentCompletedEventHandler
        
        Public Event GetReportParticipationListDataCompleted As GetReportParticipationListDataCompletedEventHandler
        
        Public Event GetParticipationVsEnrollmentReportCompleted As GetParticipationVsEnrollmentReportCompletedEventHandler
        
        Public Event GetWicParticipationPerFNS798Completed As GetWicParticipationPerFNS798CompletedEventHandler
        
        Public Event SaveBfHistoryEntriesCompleted As SaveBfHistoryEntriesCompletedEventHandler
        
        Public Event GetDuplicatePartCriteriaCompleted As GetDuplicatePartCriteriaCompletedEventHandler
        
        Public Event GetDuplicateParticipantDataCompleted As GetDuplicateParticipantDataCompletedEventHandler
        
        ''' <summary>
        ''' SaveDuplicateParticipantsCompleted and SaveDuplicateParticipantCompleted both exist, so
        ''' a misspelled subscription to either still compiles. Check the plural against the
        ''' operation that was started.
        ''' </summary>
        Public Event SaveDuplicateParticipantsCompleted As SaveDuplicateParticipantsCompletedEventHandler
        
        Public Event SaveDuplicatePartCriteriaCompleted As SaveDuplicatePartCriteriaCompletedEventHandler
        
        Public Event FindDuplicateParticipantsCompleted As FindDuplicateParticipantsCompletedEventHandler
        
        Public Event GetPotentialDuplicateParticipantsCompleted As GetPotentialDuplicateParticipantsCompletedEventHandler
        
        Public Event GetPotentialDuplicateParticipantsByKeyCompleted As GetPotentialDuplicateParticipantsByKeyCompletedEventHandler
        
        Public Event GetPotentialDuplicateParticipantsByStateWicIDsCompleted As GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventHandler
        
        Public Event GetDuplicateParticipantCompleted As GetDuplicateParticipantCompletedEventHandler
        
        Public Event SaveDuplicateParticipantCompleted As SaveDuplicateParticipantCompletedEventHandler
        
        Public Event GetDuplicateParticipantsByStateWicIDCompleted As GetDuplicateParticipantsByStateWicIDCompletedEventHandler
        
        Public Event GetInitialContactsReportDataCompleted As GetInitialContactsReportDataCompletedEventHandler
        
        Public Event GetBreastfeedingInitiationReportDataCompleted As GetBreastfeedingInitiationReportDataCompletedEventHandler
        
        Public Event GetNutritionAssessmentMismatchesCertificationCompleted As GetNutritionAssessmentMismatchesCertificationCompletedEventHandler
        
        Public Event GetAllWaitingListProfilesCompleted As GetAllWaitingListProfilesCompletedEventHandler
        
        Public Event GetPriorityWICStatusReferencesCompleted As GetPriorityWICStatusReferencesCompletedEventHandler
        
        Public Event UpdateWLEligibilityProfileCompleted As UpdateWLEligibilityProfileCompletedEventHandler
        
        Public Event SurveyItemIsInUseCompleted As SurveyItemIsInUseCompletedEventHandler
        
        Public Event UpdateRiskFactorCategoriesCompleted As UpdateRiskFactorCategoriesCompletedEventHandler
        
        ''' <summary>
        ''' Is and Set for the account status raise different events. A handler on the check does
        ''' not learn that a later set finished.
        ''' </summary>
        Public Event IsEBTHouseholdAccountStatusActiveCompleted As IsEBTHouseholdAccountStatusActiveCompletedEventHandler
        
        Public Event SetEBTHouseholdAccountStatusActiveCompleted As SetEBTHouseholdAccountStatusActiveCompletedEventHandler
        
        Public Event GetParticipantsForBatchPreprocessCompleted As GetParticipantsForBatchPreprocessCompletedEventHandler
        
        Public Event GetParticipantsForBatchCompleted As GetParticipantsForBatchCompletedEventHandler
        
        Public Event GetMailCitiesByLocationCompleted As GetMailCitiesByLocationCompletedEventHandler
        
        Public Event SetParticipantsToBatchCompleted As SetParticipantsToBatchCompletedEventHandler
        
        Public Event UpdateParticipantForBatchCompleted As UpdateParticipantForBatchCompletedEventHandler
        
        Public Event DeleteParticipantForBatchCompleted As DeleteParticipantForBatchCompletedEventHandler
        
        ''' <summary>
        ''' UnlockBatchCompleted and UnlockHouseholdCompleted are different events. Code that tracks
        ''' every unlock needs a handler on each.
        ''' </summary>
        Public Event UnlockBatchCompleted As UnlockBatchCompletedEventHandler
        
        Public Event DeleteBatchMemberImageCompleted As DeleteBatchMemberImageCompletedEventHandler
        
        ''' <summary>
        ''' LockHouseholdsForBatchCompleted is declared after the other batch events. Declaration
        ''' order has no bearing on which event is raised first.
        ''' </summary>
        Public Event LockHouseholdsForBatchCompleted As LockHouseholdsForBatchCompletedEventHandler
        
        ''' <summary>
        ''' This event is separate from EbtResetBadPinCountCompleted. Attach to both if both
        ''' completions matter.
        ''' </summary>
        Public Event EBTResetPinCompleted As EBTResetPinCompletedEventHandler
        
        Public Event GetClinicCaseLoadCompleted As GetClinicCaseLoadCompletedEventHandler
        
        Public Event SaveClinicCaseLoadCompleted As SaveClinicCaseLoadCompletedEventHandler
        
        Public Event GetCheckPickupListItemsCompleted As GetCheckPickupListItemsCompletedEventHandler
        
        Public Event GetPendingTerminationNoticeListItemsCompleted As GetPendingTerminationNoticeListItemsCompletedEventHandler
        
        Public Event GetHouseholdAddressLabelsCompleted As GetHouseholdAddressLabelsCompletedEventHandler
        
        Public Event GetNonParticipationRemainderNoticeListItemsCompleted As GetNonParticipationRemainderNoticeListItemsCompletedEventHandler
        
        Public Event GetPendingCertificationListItemsCompleted As GetPendingCertificationListItemsCompletedEventHandler
        
        ''' <summary>
        ''' The spelling "Ineligibiliy" belongs to the event name. A search for "Ineligibility"
        ''' finds GetIneligibilityNoticeListItemsCompleted and GetIneligibilityNoticesCompleted, but
        ''' not this event.
        ''' </summary>
        Public Event GetCertificationIneligibiliyNoticesCompleted As GetCertificationIneligibiliyNoticesCompletedEventHandler
        
        ''' <summary>
        ''' SaveHealthFacilityCompleted and DeleteHealthFacilityCompleted are separate. Code that
        ''' refreshes a facility list after either change needs a handler on both.
        ''' </summary>
        Public Event SaveHealthFacilityCompleted As SaveHealthFacilityCompletedEventHandler
        
        Public Event SaveIncomeEligibilityAmountCompleted As SaveIncomeEligibilityAmountCompletedEventHandler
        
        Public Event SaveMedicalHomeCompleted As SaveMedicalHomeCompletedEventHandler
        
        Public Event SaveStateUseCaptionCompleted As SaveStateUseCaptionCompletedEventHandler
        
        Public Event DeleteHealthFacilityCompleted As DeleteHealthFacilityCompletedEventHandler
        
        Public Event DeleteIncomeEligibilityAmountCompleted As DeleteIncomeEligibilityAmountCompletedEventHandler
        
        Public Event DeleteMedicalHomeCompleted As DeleteMedicalHomeCompletedEventHandler
        
        Public Event GetStateUseCaptionsCompleted As GetStateUseCaptionsCompletedEventHandler
        
        Public Event GetAllStateUseCodesCompleted As GetAllStateUseCodesCompletedEventHandler
        
        ''' <summary>
        ''' SaveProgramCompleted and EditProgramCompleted are separate. A handler meant to react to
        ''' any change to a program must be attached to both, and to DeleteProgramCompleted for
        ''' removals.
        ''' </summary>
        Public Event SaveProgramCompleted As SaveProgramCompletedEventHandler
        
        Public Event DeleteProgramCompleted As DeleteProgramCompletedEventHandler
        
        Public Event EditProgramCompleted As EditProgramCompletedEventHandler
        
        Public Event DeleteOrganizationCompleted As DeleteOrganizationCompletedEventHandler
        
        Public Event DeleteMedicalClinicCompleted As DeleteMedicalClinicCompletedEventHandler
        
        Public Event DeleteMedicalProviderCompleted As DeleteMedicalProviderCompletedEventHandler
        
        Public Event IsEducationTopicInUseCompleted As IsEducationTopicInUseCompletedEventHandler
        
        Public Event DeleteEducationTopicCompleted As DeleteEducationTopicCompletedEventHandler
        
        Public Event SaveEducationTopicCompleted As SaveEducationTopicCompletedEventHandler
        
        Public Event DeleteFixedLocationListItemCompleted As DeleteFixedLocationListItemCompletedEventHandler
        
        Public Event DeleteBFContactTopicCompleted As DeleteBFContactTopicCompletedEventHandler
        
        Public Event SaveFixedLocationListItemCompleted As SaveFixedLocationListItemCompletedEventHandler
        
        Public Event SaveBFContactTopicCompleted As SaveBFContactTopicCompletedEventHandler
        
        Public Event SaveInitialContactCompleted As SaveInitialContactCompletedEventHandler
        
        Public Event GetAllRiskFactorReferencesCompleted As GetAllRiskFactorReferencesCompletedEventHandler
        
        Public Event GetAllRiskFactorReferencesActiveCompleted As GetAllRiskFactorReferencesActiveCompletedEventHandler
        
        Public Event DeleteRiskFactorReferenceCompleted As DeleteRiskFactorReferenceCompletedEventHandler
        
        Public Event SaveRiskFactorReferenceCompleted As SaveRiskFactorReferenceCompletedEventHandler
        
        Public Event SaveAgeCategoryCompleted As SaveAgeCategoryCompletedEventHandler
        
        Public Event GetAgeCategoriesCompleted As GetAgeCategoriesCompletedEventHandler
        
        Public Event DeleteAgeCategoryCompleted As DeleteAgeCategoryCompletedEventHandler
        
        Public Event DeleteStateUseCaptionCompleted As DeleteStateUseCaptionCompletedEventHandler
        
        Public Event DeleteStateUseCodeCompleted As DeleteStateUseCodeCompletedEventHandler
        
        Public Event GetFixedLocationListItemsCompleted As GetFixedLocationListItemsCompletedEventHandler
        
        Public Event GetHealthFacilitiesCompleted As GetHealthFacilitiesCompletedEventHandler
        
        Public Event SaveStateUseCodeCompleted As SaveStateUseCodeCompletedEventHandler
        
        Public Event SaveGSControlCompleted As SaveGSControlCompletedEventHandler
        
        Public Event SaveGSChangeHouseholdIdCompleted As SaveGSChangeHouseholdIdCompletedEventHandler
        
        Public Event GetGSChangeHouseholdIdCompleted As GetGSChangeHouseholdIdCompletedEventHandler
        
        Public Event GetMedicalHomeListItemsCompleted As GetMedicalHomeListItemsCompletedEventHandler
        
        Public Event GetAllOrganizationsCompleted As GetAllOrganizationsCompletedEventHandler
        
        Public Event GetMedicalClinicsCompleted As GetMedicalClinicsCompletedEventHandler
        
        Public Event GetMedicalProvidersCompleted As GetMedicalProvidersCompletedEventHandler
        
        Public Event GetMedicalClinicCompleted As GetMedicalClinicCompletedEventHandler
        
        Public Event GetMedicalProviderCompleted As GetMedicalProviderCompletedEventHandler
        
        Public Event IsMedicalClinicInUseCompleted As IsMedicalClinicInUseCompletedEventHandler
        
        Public Event DoesLocalUseCaptionHaveAnswersRecordedCompleted As DoesLocalUseCaptionHaveAnswersRecordedCompletedEventHandler
        
        Public Event IsMedicalProviderInUseCompleted As IsMedicalProviderInUseCompletedEventHandler
        
        Public Event SaveOrganizationCompleted As SaveOrganizationCompletedEventHandler
        
        Public Event SaveMedicalClinicCompleted As SaveMedicalClinicCompletedEventHandler
        
        Public Event SaveMedicalProviderCompleted As SaveMedicalProviderCompletedEventHandler
        
        Public Event SaveLocalUseCaptionCompleted As SaveLocalUseCaptionCompletedEventHandler
        
        Public Event SaveLocalUseCodeCompleted As SaveLocalUseCodeCompletedEventHandler
        
        Public Event GetLocalUseCodesCompleted As GetLocalUseCodesCompletedEventHandler
        
        Public Event GetLocalUseCaptionsCompleted As GetLocalUseCaptionsCompletedEventHandler
        
        Public Event GetProgramOrganizationsCompleted As GetProgramOrganizationsCompletedEventHandler
        
        Public Event GetAgencyProgramLocationsCompleted As GetAgencyProgramLocationsCompletedEventHandler
        
        Public Event GetClinicProgramLocationsCompleted As GetClinicProgramLocationsCompletedEventHandler
        
        Public Event CheckForMissingLADCodesCompleted As CheckForMissingLADCodesCompletedEventHandler
        
        Public Event GetUSDADataCompleted As GetUSDADataCompletedEventHandler
        
        Public Event CheckUSDADatabaseCompleted As CheckUSDADatabaseCompletedEventHandler
        
        Public Event DeleteLocalUseCaptionCompleted As DeleteLocalUseCaptionCompletedEventHandler
        
        ''' <summary>
        ''' This DeleteConfirm event is not raised when DeleteStateUseCaption completes. That
        ''' operation reports through DeleteStateUseCaptionCompleted.
        ''' </summary>
        Public Event DeleteConfirmStateUseCaptionCompleted As DeleteConfirmStateUseCaptionCompletedEventHandler
        
        Public Event DeleteConfirmStateUseCodeCompleted As DeleteConfirmStateUseCodeCompletedEventHandler
        
        Public Event DeleteConfirmLocalUseCaptionCompleted As DeleteConfirmLocalUseCaptionCompletedEventHandler
        
        Public Event DeleteConfirmLocalUseCodeCompleted As DeleteConfirmLocalUseCodeCompletedEventHandler
        
        ''' <summary>
        ''' The plain local-use-code delete raises this event, not
        ''' DeleteConfirmLocalUseCodeCompleted.
        ''' </summary>
        Public Event DeleteLocalUseCodeCompleted As DeleteLocalUseCodeCompletedEventHandler
        
        Public Event IsOrganizationInUseCompleted As IsOrganizationInUseCompletedEventHandler
        
        Public Event DeleteIncompleteCertCompleted As DeleteIncompleteCertCompletedEventHandler
        
        Public Event DeleteChildBfStopReasonCompleted As DeleteChildBfStopReasonCompletedEventHandler
        
        Public Event DeletePostpartumInfantBfStopReasonCompleted As DeletePostpartumInfantBfStopReasonCompletedEventHandler
        
        Public Event GetChildBfStopReasonsCompleted As GetChildBfStopReasonsCompletedEventHandler
        
        Public Event GetPendingTerminationNoticeCompleted As GetPendingTerminationNoticeCompletedEventHandler
        
        Public Event CheckForCurrentHouseholdRightsSignatureCompleted As CheckForCurrentHouseholdRightsSignatureCompletedEventHandler
        
        Public Event SaveRightsSignatureCompleted As SaveRightsSignatureCompletedEventHandler
        
        Public Event LoadUnduplicatedReportedParticipantDataCompleted As LoadUnduplicatedReportedParticipantDataCompletedEventHandler
        
        Public Event GetAddressLabelsForHouseholdCompleted As GetAddressLabelsForHouseholdCompletedEventHandler
        
        Public Event GetAddressLabelsForMemberCompleted As GetAddressLabelsForMemberCompletedEventHandler
        
        Public Event RiskFactorSearchCompleted As RiskFactorSearchCompletedEventHandler
        
        Public Event GetStateProgramsCompleted As GetStateProgramsCompletedEventHandler
        
        Public Event GetAgencyProgramLocationListItemsCompleted As GetAgencyProgramLocationListItemsCompletedEventHandler
        
        Public Event GetReferralsCompleted As GetReferralsCompletedEventHandler
        
        Public Event SaveReferralContactsCompleted As SaveReferralContactsCompletedEventHandler
        
        Public Event DeleteReferralsCompleted As DeleteReferralsCompletedEventHandler
        
        Public Event GetIneligibilityNoticeListItemsCompleted As GetIneligibilityNoticeListItemsCompletedEventHandler
        
        Public Event GetParticipantWithAlertsCompleted As GetParticipantWithAlertsCompletedEventHandler
        
        Public Event GetParticipantSummaryInfoCompleted As GetParticipantSummaryInfoCompletedEventHandler
        
        Public Event SavePregnancyCompleted As SavePregnancyCompletedEventHandler
        
        Public Event SavePostpartumCompleted As SavePostpartumCompletedEventHandler
        
        Public Event GetStaffActivityReportDataCompleted As GetStaffActivityReportDataCompletedEventHandler
        
        Public Event GetEducationContactsCompleted As GetEducationContactsCompletedEventHandler
        
        Public Event GetOutreachAgenciesCompleted As GetOutreachAgenciesCompletedEventHandler
        
        ''' <summary>
        ''' GetEBAccountCompleted and GetEBTCardAccountCompleted sound alike but belong to different
        ''' operations, since "EB" and "EBT" are separate name stems here.
        ''' </summary>
        Public Event GetEBAccountCompleted As GetEBAccountCompletedEventHandler
        
        Public Event GetFoodInstrumentItemDetailsCompleted As GetFoodInstrumentItemDetailsCompletedEventHandler
        
        Public Event GetEbtPendingFoodInstrumentItemDetailsCompleted As GetEbtPendingFoodInstrumentItemDetailsCompletedEventHandler
        
        Public Event GetEbtPendingHouseholdsByHouseholdIdCompleted As GetEbtPendingHouseholdsByHouseholdIdCompletedEventHandler
        
        Public Event GetEbtActiveHouseholdChangeStateWicIdsCompleted As GetEbtActiveHouseholdChangeStateWicIdsCompletedEventHandler
        
        Public Event DeleteEbtPendingFoodInstrumentItemDetailsCompleted As DeleteEbtPendingFoodInstrumentItemDetailsCompletedEventHandler
        
        Public Event DeleteEbtPendingHouseholdsCompleted As DeleteEbtPendingHouseholdsCompletedEventHandler
        
        Public Event GetEBTCardAccountCompleted As GetEBTCardAccountCompletedEventHandler
        
        Public Event GetEBTCardHistoryCompleted As GetEBTCardHistoryCompletedEventHandler
        
        Public Event GetEBTTransactionHistoryCompleted As GetEBTTransactionHistoryCompletedEventHandler
        
        Public Event HasOutstandingChecksCompleted As HasOutstandingChecksCompletedEventHandler
        
        Public Event GetQUALATIATransactionTypesCompleted As GetQUALATIATransactionTypesCompletedEventHandler
        
        Public Event GetActiveEBTCardAccountCompleted As GetActiveEBTCardAccountCompletedEventHandler
        
        Public Event SaveEBTCardAccountCompleted As SaveEBTCardAccountCompletedEventHandler
        
        Public Event SaveEBAccountCompleted As SaveEBAccountCompletedEventHandler
        
        Public Event HouseholdHasAnActiveCertificationCompleted As HouseholdHasAnActiveCertificationCompletedEventHandler
        
        Public Event IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompleted As IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventHandler
        
        Public Event SearchForDuplicatesInExternalSystemCompleted As SearchForDuplicatesInExternalSystemCompletedEventHandler
        
        Public Event GetMoreParticipantInfoCompleted As GetMoreParticipantInfoCompletedEventHandler
        
        Public Event DetermineSDUPCompleted As DetermineSDUPCompletedEventHandler
        
        Public Event DetermineAutomaticUpdatesCompleted As DetermineAutomaticUpdatesCompletedEventHandler
        
        Public Event InsertNewParticipantAndReturnDCNCompleted As InsertNewParticipantAndReturnDCNCompletedEventHandler
        
        Public Event UpdateParticipantInVelvirexCompleted As UpdateParticipantInVelvirexCompletedEventHandler
        
        ''' <summary>
        ''' SearchExternalSystemCompleted fires only for its own operation, not for
        ''' SearchForDuplicatesInExternalSystem.
        ''' </summary>
        Public Event SearchExternalSystemCompleted As SearchExternalSystemCompletedEventHandler
        
        ''' <summary>
        ''' Every "Scenerio" event keeps the field's spelling and suffix. A handler written against
        ''' "Scenario" would not bind.
        ''' </summary>
        Public Event SaveDupScenerio1Completed As SaveDupScenerio1CompletedEventHandler
        
        Public Event SaveDupScenerio2Completed As SaveDupScenerio2CompletedEventHandler
        
        Public Event SaveUnDupScenerio1Completed As SaveUnDupScenerio1CompletedEventHandler
        
        Public Event SaveUnDupScenerio2Completed As SaveUnDupScenerio2CompletedEventHandler
        
        Public Event SaveAutomaticExternalUpdatesCompleted As SaveAutomaticExternalUpdatesCompletedEventHandler
        
        Public Event SaveRiskFactorThresholdCompleted As SaveRiskFactorThresholdCompletedEventHandler
        
        Public Event GetCertificationHistoryCompleted As GetCertificationHistoryCompletedEventHandler
        
        Public Event LoadBMICompleted As LoadBMICompletedEventHandler
        
        Public Event GetCertificationDetailCompleted As GetCertificationDetailCompletedEventHandler
        
        Public Event SaveRiskFactorThresholdsCompleted As SaveRiskFactorThresholdsCompletedEventHandler
        
        Public Event SearchClinicCompleted As SearchClinicCompletedEventHandler
        
        Public Event SaveStaffESignatureCompleted As SaveStaffESignatureCompletedEventHandler
        
        Public Event SearchOnSiteCompleted As SearchOnSiteCompletedEventHandler
        
        Public Event SearchDailyAppointmentsCompleted As SearchDailyAppointmentsCompletedEventHandler
        
        Public Event SearchStatewideCompleted As SearchStatewideCompletedEventHandler
        
        Public Event GetAppointmentDetailCompleted As GetAppointmentDetailCompletedEventHandler
        
        Public Event ToggleOnSiteCompleted As ToggleOnSiteCompletedEventHandler
        
        ''' <summary>
        ''' The event spells "Onsite" with a lowercase s, like its field. Visual Basic accepts
        ''' "GetOnSiteListCompleted" as the same event.
        ''' </summary>
        Public Event GetOnsiteListCompleted As GetOnsiteListCompletedEventHandler
        
        Public Event GetXferHistoryCompleted As GetXferHistoryCompletedEventHandler
        
        Public Event CreditGroupClassCompleted As CreditGroupClassCompletedEventHandler
        
        Public Event ClearOnSiteListCompleted As ClearOnSiteListCompletedEventHandler
        
        Public Event XferParticipantCompleted As XferParticipantCompletedEventHandler
        
        Public Event GetCertificationRiskFactorsCompleted As GetCertificationRiskFactorsCompletedEventHandler
        
        Public Event GetCertificationCompleted As GetCertificationCompletedEventHandler
        
        Public Event GetCertificationMinFDTUCompleted As GetCertificationMinFDTUCompletedEventHandler
        
        ''' <summary>
        ''' The "Psuedo" spelling carries over from the field and differs from
        ''' CreatePseudoCertificationCompleted.
        ''' </summary>
        Public Event GetCertEffectiveDateForPsuedoCertCompleted As GetCertEffectiveDateForPsuedoCertCompletedEventHandler
        
        Public Event GetCertificationByStartDateCompleted As GetCertificationByStartDateCompletedEventHandler
        
        Public Event GetMemberAlertsCompleted As GetMemberAlertsCompletedEventHandler
        
        Public Event GetMemberCompleted As GetMemberCompletedEventHandler
        
        Public Event GetRiskFactorReferencesCompleted As GetRiskFactorReferencesCompletedEventHandler
        
        Public Event CertifyFromVocCompleted As CertifyFromVocCompletedEventHandler
        
        Public Event GetHealthNotesCompleted As GetHealthNotesCompletedEventHandler
        
        Public Event GetMemberImageCompleted As GetMemberImageCompletedEventHandler
        
        Public Event GetMemberImageItemsCompleted As GetMemberImageItemsCompletedEventHandler
        
        Public Event GetHouseholdAlertsCompleted As GetHouseholdAlertsCompletedEventHandler
        
        Public Event SaveAlertCompleted As SaveAlertCompletedEventHandler
        
        Public Event SaveMemberImageCompleted As SaveMemberImageCompletedEventHandler
        
        Public Event SaveHealthNoteCompleted As SaveHealthNoteCompletedEventHandler
        
        Public Event DeleteAlertCompleted As DeleteAlertCompletedEventHandler
        
        Public Event DeleteMemberImageCompleted As DeleteMemberImageCompletedEventHandler
        
        Public Event AssignRiskFactorsCompleted As AssignRiskFactorsCompletedEventHandler
        
        ''' <summary>
        ''' GetPregnancyCompleted is not raised for the ByStatewicid read, which has
        ''' GetPregnancyByStatewicidCompleted.
        ''' </summary>
        Public Event GetPregnancyCompleted As GetPregnancyCompletedEventHandler
        
        Public Event GetPregnancyByStatewicidCompleted As GetPregnancyByStatewicidCompletedEventHandler
        
        Public Event GetPostpartumByStatewicidCompleted As GetPostpartumByStatewicidCompletedEventHandler
        
        Public Event GetOtherHouseHoldMembersCompleted As GetOtherHouseHoldMembersCompletedEventHandler
        
        Public Event GetHouseholdHistorysCompleted As GetHouseholdHistorysCompletedEventHandler
        
        Public Event GetCertificationSummaryListItemsCompleted As GetCertificationSummaryListItemsCompletedEventHandler
        
        Public Event GetHouseholdMembersCompleted As GetHouseholdMembersCompletedEventHandler
        
        Public Event GetParticipantCompleted As GetParticipantCompletedEventHandler
        
        Public Event GetHouseholdChildrenCompleted As GetHouseholdChildrenCompletedEventHandler
        
        Public Event SaveHouseholdCompleted As SaveHouseholdCompletedEventHandler
        
        Public Event SaveParticipantCompleted As SaveParticipantCompletedEventHandler
        
        Public Event GetMemberIncomeContactsCompleted As GetMemberIncomeContactsCompletedEventHandler
        
        Public Event GetIncomeContactByDateCompleted As GetIncomeContactByDateCompletedEventHandler
        
        Public Event SaveIncomeContactCompleted As SaveIncomeContactCompletedEventHandler
        
        Public Event CreateIncomeContactCompleted As CreateIncomeContactCompletedEventHandler
        
        ''' <summary>
        ''' Spelled "Pseudo". Compare GetCertEffectiveDateForPsuedoCertCompleted.
        ''' </summary>
        Public Event CreatePseudoCertificationCompleted As CreatePseudoCertificationCompletedEventHandler
        
        Public Event GetPossibleChildrenCompleted As GetPossibleChildrenCompletedEventHandler
        
        Public Event GetPossibleMothersCompleted As GetPossibleMothersCompletedEventHandler
        
        Public Event SaveCertificationCompleted As SaveCertificationCompletedEventHandler
        
        Public Event GetChildCompleted As GetChildCompletedEventHandler
        
        Public Event GetFoodCateGoriesCompleted As GetFoodCateGoriesCompletedEventHandler
        
        Public Event SaveMemberCompleted As SaveMemberCompletedEventHandler
        
        Public Event SaveMembersCompleted As SaveMembersCompletedEventHandler
        
        Public Event SaveAnthropContactCompleted As SaveAnthropContactCompletedEventHandler
        
        Public Event SaveBloodworkCompleted As SaveBloodworkCompletedEventHandler
        
        Public Event SaveImmunizationDoseCompleted As SaveImmunizationDoseCompletedEventHandler
        
        Public Event DeleteImmunizationDoseCompleted As DeleteImmunizationDoseCompletedEventHandler
        
        Public Event SaveEducationContactCompleted As SaveEducationContactCompletedEventHandler
        
        Public Event DeleteEducationContactCompleted As DeleteEducationContactCompletedEventHandler
        
        Public Event SavePeerCounselorReferralCompleted As SavePeerCounselorReferralCompletedEventHandler
        
        Public Event GetPeerCounselorReferralsCompleted As GetPeerCounselorReferralsCompletedEventHandler
        
        Public Event DeletePeerCounselorReferralCompleted As DeletePeerCounselorReferralCompletedEventHandler
        
        Public Event DeleteGoalCompleted As DeleteGoalCompletedEventHandler
        
        Public Event SaveGoalCompleted As SaveGoalCompletedEventHandler
        
        Public Event GetEducationTopicsCompleted As GetEducationTopicsCompletedEventHandler
        
        Public Event GetBFContactTopicsCompleted As GetBFContactTopicsCompletedEventHandler
        
        Public Event GetDietIntakeAgeCategoryCompleted As GetDietIntakeAgeCategoryCompletedEventHandler
        
        Public Event GetInitialContactsCompleted As GetInitialContactsCompletedEventHandler
        
        Public Event SaveDietIntakeCompleted As SaveDietIntakeCompletedEventHandler
        
        Public Event GetStateProfileCompleted As GetStateProfileCompletedEventHandler
        
        Public Event SaveApplicantCompleted As SaveApplicantCompletedEventHandler
        
        Public Event GetDietIntakeContactCompleted As GetDietIntakeContactCompletedEventHandler
        
        ''' <summary>
        ''' This event covers SearchForDuplicates only. SearchForDuplicatesInExternalSystemCompleted
        ''' and FindDuplicateParticipantsCompleted are separate events.
        ''' </summary>
        Public Event SearchForDuplicatesCompleted As SearchForDuplicatesCompletedEventHandler
        
        Public Event VerifyWaitingListCriteriaCompleted As VerifyWaitingListCriteriaCompletedEventHandler
        
        Public Event GetOldHouseholdIdCompleted As GetOldHouseholdIdCompletedEventHandler
        
        Public Event GetHouseholdCompleted As GetHouseholdCompletedEventHandler
        
        Public Event GetWaitingListItemsCompleted As GetWaitingListItemsCompletedEventHandler
        
        Public Event SaveWaitingListCompleted As SaveWaitingListCompletedEventHandler
        
        ''' <summary>
        ''' Three waiting-list save events exist: unsuffixed, 1 and 2. A handler on one of them sees
        ''' only its own operation.
        ''' </summary>
        Public Event SaveWaitingList1Completed As SaveWaitingList1CompletedEventHandler
        
        Public Event SaveWaitingList2Completed As SaveWaitingList2CompletedEventHandler
        
        ''' <summary>
        ''' Deleting from the waiting list raises this event only. None of the three SaveWaitingList
        ''' events fires for it.
        ''' </summary>
        Public Event DeleteWaitingListCompleted As DeleteWaitingListCompletedEventHandler
        
        Public Event GetWaitingListActivationListItemsCompleted As GetWaitingListActivationListItemsCompletedEventHandler
        
        Public Event GetLowestUnservedPriorityCompleted As GetLowestUnservedPriorityCompletedEventHandler
        
        Public Event GetHouseholdIdChangesCompleted As GetHouseholdIdChangesCompletedEventHandler
        
        Public Event GetExistingHouseholdsCompleted As GetExistingHouseholdsCompletedEventHandler
        
        Public Event GetTerminationNoticeListItemsCompleted As GetTerminationNoticeListItemsCompletedEventHandler
        
        Public Event SaveHouseholdChangeCompleted As SaveHouseholdChangeCompletedEventHandler
        
        Public Event SaveChildCompleted As SaveChildCompletedEventHandler
        
        Public Event SaveSignatureListItemsCompleted As SaveSignatureListItemsCompletedEventHandler
        
        Public Event GetPostpartumInfantsCompleted As GetPostpartumInfantsCompletedEventHandler
        
        Public Event GetMaximumPriorityCodeCompleted As GetMaximumPriorityCodeCompletedEventHandler
        
        Public Event GetCertificationNoticeItemsCompleted As GetCertificationNoticeItemsCompletedEventHandler
        
        Public Event GetIneligibilityNoticesCompleted As GetIneligibilityNoticesCompletedEventHandler
        
        ''' <summary>
        ''' DeletePostpartumInfantCompleted and DeletePostpartumInfantBfStopReasonCompleted share a
        ''' prefix. A handler on the first is not called when a stop reason is deleted.
        ''' </summary>
        Public Event DeletePostpartumInfantCompleted As DeletePostpartumInfantCompletedEventHandler
        
        ''' <summary>
        ''' Separate from SavePostpartumCompleted. Saving a postpartum record and saving a
        ''' postpartum infant report through different events.
        ''' </summary>
        Public Event SavePostPartumInfantCompleted As SavePostPartumInfantCompletedEventHandler
        
        Public Event GetIneligibleMembersCompleted As GetIneligibleMembersCompletedEventHandler
        
        ''' <summary>
        ''' The spelling "Partcipants" belongs to both this event and its Summary counterpart.
        ''' Subscribers must match it exactly.
        ''' </summary>
        Public Event GetHighRiskPartcipantsCompleted As GetHighRiskPartcipantsCompletedEventHandler
        
        Public Event GetHighRiskPartcipantsSummaryCompleted As GetHighRiskPartcipantsSummaryCompletedEventHandler
        
        Public Event GetWicReferralsCompleted As GetWicReferralsCompletedEventHandler
        
        Public Event GetReferringAgenciesCompleted As GetReferringAgenciesCompletedEventHandler
        
        Public Event GetParticipantInsurancesCompleted As GetParticipantInsurancesCompletedEventHandler
        
        Public Event GetEnrolleesCompleted As GetEnrolleesCompletedEventHandler
        
        Public Event GetIncomeEligibilityAmountsCompleted As GetIncomeEligibilityAmountsCompletedEventHandler
        
        ''' <summary>
        ''' SaveRiskFactorsCompleted is separate from AssignRiskFactorsCompleted and from the
        ''' threshold saves, so each risk-factor write has its own event.
        ''' </summary>
        Public Event SaveRiskFactorsCompleted As SaveRiskFactorsCompletedEventHandler
        
        Public Event GetWaitingPrioritiesCompleted As GetWaitingPrioritiesCompletedEventHandler
        
        Public Event GetMemberListItemsCompleted As GetMemberListItemsCompletedEventHandler
        
        Public Event GetMemberAddressCompleted As GetMemberAddressCompletedEventHandler
        
        Public Event GetReferralProgramsCompleted As GetReferralProgramsCompletedEventHandler
        
        Public Event GetReferralItemsCompleted As GetReferralItemsCompletedEventHandler
        
        Public Event GetReferralContactsCompleted As GetReferralContactsCompletedEventHandler
        
        Public Event GetOtherReferralContactsCompleted As GetOtherReferralContactsCompletedEventHandler
        
        Public Event GetInvestigationResultsCompleted As GetInvestigationResultsCompletedEventHandler
        
        Public Event SaveInvestigationCodeCompleted As SaveInvestigationCodeCompletedEventHandler
        
        Public Event GetDelayedBloodWorkListItemsCompleted As GetDelayedBloodWorkListItemsCompletedEventHandler
        
        Public Event GetClientSummaryByServiceTypeCompleted As GetClientSummaryByServiceTypeCompletedEventHandler
        
        Public Event SaveAgencyCaseLoadCompleted As SaveAgencyCaseLoadCompletedEventHandler
        
        Public Event GetAgencyCaseLoadCompleted As GetAgencyCaseLoadCompletedEventHandler
        
        ''' <summary>
        ''' The agency list-items event is separate from GetClinicCaseLoadListItemsCompleted on the
        ''' next declaration. Code that shows both lists needs a handler on each.
        ''' </summary>
        Public Event GetAgencyCaseLoadListItemsCompleted As GetAgencyCaseLoadListItemsCompletedEventHandler
        
        ''' <summary>
        ''' This is the last event in the list. Its field,
        ''' GetClinicCaseLoadListItemsOperationCompleted, is the last callback declared before
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Event GetClinicCaseLoadListItemsCompleted As GetClinicCaseLoadListItemsCompletedEventHandler
        
    End Class
    
End Namespace
