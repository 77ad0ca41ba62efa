' Declares the callback signatures for the asynchronous web-service calls of a vendor client, plus
' one enum that travels inside the exchanged XML. There is one delegate for each operation named
' here. A caller attaches a method of the matching delegate type to that operation's Completed
' event, starts the call, and later receives the outcome through the handler's second parameter.
' Most delegates carry an args type of their own. SavePVendor and SaveSubtabEventsFollowups use
' the base AsyncCompletedEventArgs instead. The delegates share no state and impose no call order
' on one another; any sequencing between operations is left to the calling code.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    ''' <summary>
    ''' These delegates are the signatures of the Completed events raised by the service proxy's
    ''' asynchronous calls. Each one pairs with the event-args type named in its second parameter,
    ''' so renaming a delegate or its args type means changing both together. The GeneratedCode
    ''' attribute marks this as tool output, and hand edits here are overwritten when the proxy is
    ''' regenerated from the service description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveFoodInstrumentTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentTypeCompletedEventArgs)

    ''' <summary>
    ''' Attaching several methods makes the delegate multicast. On one completion they run one after
    ''' another in the order they were added, and an exception that escapes one of them stops the
    ''' later ones from running for that completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveHearingEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHearingEventCompletedEventArgs)

    ''' <summary>
    ''' The sender arrives typed as Object, so a handler that needs the object that raised the event
    ''' must cast it itself. Only the second parameter is strongly typed, and it needs no cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveHearingFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHearingFollowupCompletedEventArgs)

    ''' <summary>
    ''' A delegate keeps a reference to the instance whose method it wraps. A form or object
    ''' attached as a handler therefore stays reachable as long as the delegate is held. Detach it
    ''' with RemoveHandler, using the same AddressOf target, when it should stop receiving results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveHighRiskAnalysisResultsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHighRiskAnalysisResultsCompletedEventArgs)

    ''' <summary>
    ''' The SaveHighRiskCriteriaVendorManualSets and SaveHighRiskCriterias handlers take different
    ''' args types, so one method written against either args type cannot be attached to the other.
    ''' Calls to the two operations report back separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveHighRiskCriteriaVendorManualSetsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHighRiskCriteriaVendorManualSetsCompletedEventArgs)

    ''' <summary>
    ''' Criterias is used in the name as it stands. Code that searches for a corrected spelling will
    ''' not find this delegate, its args type or its event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveHighRiskCriteriasCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHighRiskCriteriasCompletedEventArgs)

    ''' <summary>
    ''' SaveInventoryAuditAndEvent and SaveInventoryAudit below are separate operations with
    ''' separate completions. Starting both produces two callbacks, and nothing in these signatures
    ''' fixes which one arrives first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveInventoryAuditAndEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryAuditAndEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveInventoryAuditCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryAuditCompletedEventArgs)

    ''' <summary>
    ''' The Entries, Invoices and fis saves each report through their own handler type. Code that
    ''' must act only after all three have finished has to track the three completions itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveInventoryAuditEntriesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryAuditEntriesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveInventoryAuditInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryAuditInvoicesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveInventoryAuditfisCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryAuditfisCompletedEventArgs)

    ''' <summary>
    ''' Delegates are immutable. AddHandler and RemoveHandler build a new combined delegate each
    ''' time, so a delegate value copied before a handler was added will not call that handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveLogoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLogoCompletedEventArgs)

    ''' <summary>
    ''' SaveMARApprovals and SaveNewMARs further down are distinct operations, and a handler
    ''' attached for one never receives the other's result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMARApprovalsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMARApprovalsCompletedEventArgs)

    ''' <summary>
    ''' SaveMonitorAreas here and UpdateMonitorAreaData near the end are separate calls with
    ''' separate args types. A screen that uses both needs a handler for each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMonitorAreasCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonitorAreasCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMonitorResourcesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonitorResourcesCompletedEventArgs)

    ''' <summary>
    ''' The doubled word comes from appending CompletedEventHandler to an operation name that
    ''' already ends in Completed. Trimming it to one Completed would detach the name from its args
    ''' type and event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMonitoringVisitCompletedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonitoringVisitCompletedCompletedEventArgs)

    ''' <summary>
    ''' Event and followup saves come in pairs throughout: hearing, monitoring visit, sanction,
    ''' telephone call and term disqualification. Each half has its own delegate, so saving an event
    ''' and its followup yields two independent completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMonitoringVisitEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonitoringVisitEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveMonitoringVisitFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonitoringVisitFollowupCompletedEventArgs)

    ''' <summary>
    ''' Handlers for SaveNewMARs see only this operation's args type. A method written for
    ''' SaveMARApprovals' args type does not match this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveNewMARsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNewMARsCompletedEventArgs)

    ''' <summary>
    ''' SaveNewPriceList, SaveVendorPrice and the peer-group pricing report delegates further down
    ''' are separate operations. Each needs its own handler, and none is notified when another
    ''' finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveNewPriceListCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNewPriceListCompletedEventArgs)

    ''' <summary>
    ''' Occurence is spelled this way here and again in SaveVendorImageAndOccurence. Both names must
    ''' keep that spelling for the delegate, its args type and its event to stay matched.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOccurenceCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOccurenceCompletedEventArgs)

    ''' <summary>
    ''' The online application and price survey saves have their own delegates, apart from the Send
    ''' operations near the end. A save and a send started together complete independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOnlineApplicationResponsesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOnlineApplicationResponsesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOnlinePriceSurveyResponsesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOnlinePriceSurveyResponsesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOnlineProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOnlineProfilesCompletedEventArgs)

    ''' <summary>
    ''' Compliance-buy work is spread over SaveOnlyComplianceBuy, SaveReturnedComplianceBuy,
    ''' UpdateComplianceBuyPackages, VoidComplianceBuy and VoidEBTComplianceBuy. Each has its own
    ''' completion and args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOnlyComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOnlyComplianceBuyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOtherOwnershipStructureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOtherOwnershipStructureCompletedEventArgs)

    ''' <summary>
    ''' Adding the same method twice with AddHandler makes it run twice for each completion.
    ''' RemoveHandler takes out one occurrence per call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOtherWicProgramCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOtherWicProgramCompletedEventArgs)

    ''' <summary>
    ''' SaveOwner and SaveOwners, the next delegate, differ only by the trailing s, yet they are
    ''' different types with different args. Attaching a handler to the wrong one compiles only if
    ''' its args parameter matches that other type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOwnerCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOwnerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveOwnersCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOwnersCompletedEventArgs)

    ''' <summary>
    ''' This operation returns no value, so the handler receives a plain AsyncCompletedEventArgs
    ''' with no Result to read. A failed call is reported through e.Error and a cancelled one
    ''' through e.Cancelled, so check both before treating the save as done. Without that check a
    ''' failed save looks like a successful one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SavePVendorCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' Unlike SavePVendor just above, this handler receives an args type specific to its operation
    ''' rather than the plain AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SavePeerGroupAssessmentOptionsCompletedEventHandler(ByVal sender As Object, ByVal e As SavePeerGroupAssessmentOptionsCompletedEventArgs)

    ''' <summary>
    ''' SavePeerGroup, SavePeerGroupFoodItem and SavePeerGroupReassessments around here each signal
    ''' their own completion. Code that saves a peer group and then its items must wait for each
    ''' callback before relying on the server state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SavePeerGroupCompletedEventHandler(ByVal sender As Object, ByVal e As SavePeerGroupCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SavePeerGroupFoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As SavePeerGroupFoodItemCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SavePeerGroupReassessmentsCompletedEventHandler(ByVal sender As Object, ByVal e As SavePeerGroupReassessmentsCompletedEventArgs)

    ''' <summary>
    ''' Probation, Recission and Reinstate saves are three separate operations with three separate
    ''' handler types, and a result for one says nothing about the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveProbationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveProbationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveRecissionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRecissionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveReinstateCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReinstateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveResolvedComplaintCompletedEventHandler(ByVal sender As Object, ByVal e As SaveResolvedComplaintCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveRetailItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRetailItemsCompletedEventArgs)

    ''' <summary>
    ''' SaveReturnedComplianceBuy reports only its own call. It is not raised when
    ''' SaveOnlyComplianceBuy or a void operation finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveReturnedComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReturnedComplianceBuyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSanctionEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSanctionEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSanctionFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSanctionFollowupCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveScanDocumentActivityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveScanDocumentActivityCompletedEventArgs)

    ''' <summary>
    ''' SaveScheduledMonitoringVisits is distinct from the single-visit event and followup saves
    ''' above. Its handler receives this operation's args type, not theirs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveScheduledMonitoringVisitsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveScheduledMonitoringVisitsCompletedEventArgs)

    ''' <summary>
    ''' SaveScheduledTraining1, SaveScheduledTraining2 and SaveScheduledTraining are three different
    ''' delegates. The numeric suffix is part of each name, and a handler has to be attached to the
    ''' exact one whose call was started.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveScheduledTraining1CompletedEventHandler(ByVal sender As Object, ByVal e As SaveScheduledTraining1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveScheduledTraining2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveScheduledTraining2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveScheduledTrainingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveScheduledTrainingCompletedEventArgs)

    ''' <summary>
    ''' SaveSecondDenialLetterReturned and SaveStampReturned are separate operations with separate
    ''' completions. TerminateVendorStamp later in the namespace also has its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSecondDenialLetterReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSecondDenialLetterReturnedCompletedEventArgs)

    ''' <summary>
    ''' SaveSignaturePage and SaveUserSignature further down share a word but not a type, so their
    ''' handlers are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSignaturePageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSignaturePageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSpecialTrainingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSpecialTrainingCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveStampReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStampReturnedCompletedEventArgs)

    ''' <summary>
    ''' Delegates here are Public and declared directly in the namespace. Code in other assemblies
    ''' that reference this one can name them as VendorServices plus the delegate name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveStoreTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStoreTypeCompletedEventArgs)

    ''' <summary>
    ''' Like SavePVendor, this call returns nothing, so success can only be inferred from e.Error
    ''' being Nothing and e.Cancelled being False. Code that assumes a typed Result here will not
    ''' compile against this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveSubtabEventsFollowupsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' From here on, each delegate again carries an operation-specific args type. After
    ''' SavePVendor, SaveSubtabEventsFollowups is the last delegate that uses the plain
    ''' AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTelephoneCallEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTelephoneCallEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTelephoneCallFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTelephoneCallFollowupCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTermDisqualificationEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTermDisqualificationEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTermDisqualificationFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTermDisqualificationFollowupCompletedEventArgs)

    ''' <summary>
    ''' SaveTrainingAttended1 and SaveTrainingAttended follow the same numbered naming as the
    ''' scheduled-training delegates, and each keeps its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTrainingAttended1CompletedEventHandler(ByVal sender As Object, ByVal e As SaveTrainingAttended1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveTrainingAttendedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTrainingAttendedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveUserSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUserSignatureCompletedEventArgs)

    ''' <summary>
    ''' SaveVQSMap and SaveVQSMaps differ only by the plural, as do SaveVQSResponse and
    ''' SaveVQSResponses below. Each of the four is a separate delegate with its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVQSMapCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVQSMapCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVQSMapsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVQSMapsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVQSResponseCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVQSResponseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVQSResponsesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVQSResponsesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorCertificationStepsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorCertificationStepsCompletedEventArgs)

    ''' <summary>
    ''' SaveVendorClaim, SaveVendorCollection and SaveVendorFine are independent operations. A
    ''' handler attached to one receives nothing when the others finish.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorClaimCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorClaimCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorCollectionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorCollectionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorCommunicationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorCommunicationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorEventSNAPCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorEventSNAPCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorFineCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorFineCompletedEventArgs)

    ''' <summary>
    ''' This only reports completion of saving the area mode. Saving the areas themselves has its
    ''' own handler below, so code that needs both to finish must wait for two separate Completed
    ''' events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorGeographicAreaModeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorGeographicAreaModeCompletedEventArgs)

    ''' <summary>
    ''' The spelling here is Geographical, while the mode delegate above uses Geographic. Searching
    ''' for one form will miss the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorGeographicalAreasCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorGeographicalAreasCompletedEventArgs)

    ''' <summary>
    ''' SaveVendorImageAndOccurence, SaveVendorImage and SaveOccurence are three distinct
    ''' operations, so a screen that mixes them must handle up to three completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorImageAndOccurenceCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorImageAndOccurenceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorImageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorImageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorInvestigationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorInvestigationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorNoteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorPriceCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorPriceCompletedEventArgs)

    ''' <summary>
    ''' The termination followup save reports through its own delegate, separate from the other
    ''' followup saves above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorTerminationFollowupActivityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorTerminationFollowupActivityCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorZonesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorZonesCompletedEventArgs)

    ''' <summary>
    ''' SaveVendorsWithAreas is separate from SaveVendorGeographicalAreas and
    ''' SaveVendorGeographicAreaMode, so finishing one does not signal either of the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVendorsWithAreasCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorsWithAreasCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveViolationClassificationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveViolationClassificationCompletedEventArgs)

    ''' <summary>
    ''' SaveViolation, SaveViolations, SaveViolationClassification and SaveViolationTypes each have
    ''' their own delegate, as do UpdateViolationForViolationAlertFlag and ViolationIsAssigned
    ''' further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveViolationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveViolationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveViolationTypesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveViolationTypesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveViolationsCompletedEventArgs)

    ''' <summary>
    ''' SaveVoucherBatch, SaveVoucherDetails and UpdateVoucherBatchTotals are separate calls with
    ''' separate completions. Nothing here orders them, so code that needs totals after details are
    ''' saved must start the later call from the earlier one's handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVoucherBatchCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVoucherBatchCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveVoucherDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVoucherDetailsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveWaitingListCompletedEventHandler(ByVal sender As Object, ByVal e As SaveWaitingListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SaveWholesalerCompletedEventHandler(ByVal sender As Object, ByVal e As SaveWholesalerCompletedEventArgs)

    ''' <summary>
    ''' Search and SearchTraining are different operations. Each handler receives only its own
    ''' operation's args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchCompletedEventHandler(ByVal sender As Object, ByVal e As SearchCompletedEventArgs)

    ''' <summary>
    ''' The five SearchForVoucher delegates each pair with their own args type. A search screen that
    ''' issues several of them at once receives one callback per call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchForVoucherBatchVouchersCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForVoucherBatchVouchersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchForVoucherBatchesCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForVoucherBatchesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchForVoucherDetailCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForVoucherDetailCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchForVoucherReconciliationViewItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForVoucherReconciliationViewItemsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchForVoucherReconciliationsCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForVoucherReconciliationsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SearchTrainingCompletedEventHandler(ByVal sender As Object, ByVal e As SearchTrainingCompletedEventArgs)

    ''' <summary>
    ''' SendInvitationToApplyOnline, SendOnlineApplication and SendOnlinePriceSurvey report
    ''' separately from SetVendorOnlineApplicationParameters. Code that sets parameters and then
    ''' sends must chain the calls through their handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SendInvitationToApplyOnlineCompletedEventHandler(ByVal sender As Object, ByVal e As SendInvitationToApplyOnlineCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SendLettersCompletedEventHandler(ByVal sender As Object, ByVal e As SendLettersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SendOnlineApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As SendOnlineApplicationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SendOnlinePriceSurveyCompletedEventHandler(ByVal sender As Object, ByVal e As SendOnlinePriceSurveyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SetVendorOnlineApplicationParametersCompletedEventHandler(ByVal sender As Object, ByVal e As SetVendorOnlineApplicationParametersCompletedEventArgs)

    ''' <summary>
    ''' SubmitEmailJob has its own completion, separate from SendLetters just above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub SubmitEmailJobCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitEmailJobCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub TerminateVendorStampCompletedEventHandler(ByVal sender As Object, ByVal e As TerminateVendorStampCompletedEventArgs)

    ''' <summary>
    ''' TransmitEBTVendorFile reports only its own call, and its args type is separate from those of
    ''' the EBT compliance-buy operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub TransmitEBTVendorFileCompletedEventHandler(ByVal sender As Object, ByVal e As TransmitEBTVendorFileCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub UpdateComplianceBuyPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateComplianceBuyPackagesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub UpdateMonitorAreaDataCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMonitorAreaDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub UpdateViolationForViolationAlertFlagCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateViolationForViolationAlertFlagCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub UpdateVoucherBatchTotalsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateVoucherBatchTotalsCompletedEventArgs)

    ''' <summary>
    ''' VendorEventReassign is distinct from every Save operation, so reassigning an event does not
    ''' raise any of the save completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorEventReassignCompletedEventHandler(ByVal sender As Object, ByVal e As VendorEventReassignCompletedEventArgs)

    ''' <summary>
    ''' The XmlType namespace must match the namespace the service declares for this type. If it is
    ''' changed on the client side alone, client and service describe different types and the mode
    ''' no longer round-trips. Serializable is kept so the value can also travel through runtime
    ''' serialization, not only XML.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices"),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494")>
    Public Enum VendorGeographicAreaMode As Integer
        ''' <summary>
        ''' XmlSerializer writes the member name ("ZipCounty") as text, not the number 0. Renaming
        ''' this member breaks the exchange with the service even if the value stays 0. Because 0 is
        ''' the default of an Integer-based enum, an unset field or a New object reads as ZipCounty,
        ''' not as "no mode chosen".
        ''' </summary>
        ZipCounty = 0
        ''' <summary>
        ''' Custom goes over the wire as the text "Custom". Its number 1 matters only to client code
        ''' that casts, compares or stores the value as an integer. A member added here that the
        ''' service does not define, or one the service sends that is missing here, fails XML
        ''' deserialization instead of mapping to a default.
        ''' </summary>
        Custom = 1
    End Enum

    ''' <summary>
    ''' The enum sits between delegates only by position. Declaration order inside a namespace does
    ''' not affect compilation, so the delegates that follow behave the same as those above it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorQuickSearchCompletedEventHandler(ByVal sender As Object, ByVal e As VendorQuickSearchCompletedEventArgs)

    ''' <summary>
    ''' VendorReportBenefitsRedeemed, the two peer-group pricing reports and
    ''' VendorsWithNoActivityReportData each have their own delegate. Several reports started
    ''' together come back as separate callbacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorReportBenefitsRedeemedCompletedEventHandler(ByVal sender As Object, ByVal e As VendorReportBenefitsRedeemedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorReportPeerGroupPriceOverrideCompletedEventHandler(ByVal sender As Object, ByVal e As VendorReportPeerGroupPriceOverrideCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorReportPeerGroupPricingCompletedEventHandler(ByVal sender As Object, ByVal e As VendorReportPeerGroupPricingCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VendorsWithNoActivityReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As VendorsWithNoActivityReportDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub ViolationIsAssignedCompletedEventHandler(ByVal sender As Object, ByVal e As ViolationIsAssignedCompletedEventArgs)

    ''' <summary>
    ''' VoidComplianceBuy and VoidEBTComplianceBuy are separate operations. A handler attached to
    ''' one is not called when the other finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VoidComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As VoidComplianceBuyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub VoidEBTComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As VoidEBTComplianceBuyCompletedEventArgs)

End Namespace
