' Declares the per-operation members of a SOAP client proxy class that derives from
' SoapHttpClientProtocol, which supplies the Url, credential, timeout and invoke machinery it
' relies on. For each remote operation the class keeps a private SendOrPostCallback field and a
' public event whose name is the operation name plus "Completed", typed by a delegate named after
' the event plus "EventHandler". The two lists follow the same operation order, so a pair can be
' found by position as well as by name. Nothing shown here assigns a callback or raises an event,
' so any other member of the class must use exactly these names and types. The XmlInclude on the
' class lets the XML serializer write and read BusinessObjectBase where a broader declared type is
' expected.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Imports Wic.Security
Imports Wic.BreastFeeding
Imports Wic.FoodInstruments
Imports Wic.FollowUp
Imports Wic.NonWicApp
Imports Wic.DataSynchronization
Imports Wic.WicApp
Imports Wic.Violation
Imports Wic.WebServices
Imports Wic.Vendor
Imports Wic.Inventory
Imports Wic.CaseloadMgmt
Imports Wic.FinancialManagement
Imports Wic.Application
Imports Wic.LocalCache
Imports Wic.Batch
Imports Wic.Training

Namespace VendorServices

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Web.Services.WebServiceBindingAttribute(Name:="VendorServicesSoap", [Namespace]:="http://Localhost/Wic.Services/VendorServices"), _
  System.Xml.Serialization.XmlIncludeAttribute(GetType(BusinessObjectBase))> _
  Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Each field below holds the completion callback for one remote operation, named as the
    ''' operation plus "OperationCompleted". All 504 of them are Private and start as Nothing, since
    ''' nothing in this block assigns them. They are typed as System.Threading.SendOrPostCallback, a
    ''' delegate that takes a single Object state argument. Each field pairs by name with a Public
    ''' event further down. The two lists run in the same order, so the event for the field on line
    ''' N sits on line N + 506. Adding or removing an operation means changing both lists together.
    ''' </summary>
    Private GetViolationAlertbyClassificationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The fields are Private instance members. Only code inside VendorServices can read or assign
    ''' them, in any of its Partial declarations, and each proxy object carries its own set. A
    ''' callback stored on one proxy instance is invisible to another. A subclass of VendorServices
    ''' cannot reach these fields either, although it can subscribe to the public events that share
    ''' their stems.
    ''' </summary>
    Private GetTotalViolationsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The naming rule, traced on one stem: UpdateViolationForViolationAlertFlag plus the
    ''' 18-character suffix "OperationCompleted" gives this field. The same stem plus the
    ''' 9-character "Completed" gives the event, and plus the 21-character "CompletedEventHandler"
    ''' gives its handler type. Renaming the stem in one of these three places and not the others
    ''' breaks the pairing.
    ''' </summary>
    Private UpdateViolationForViolationAlertFlagOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive. A new operation whose stem differed from this
    ''' one only in letter case, such as CheckReturnBuyComplianceBuySerialNO, would produce the same
    ''' identifier as this field and fail as a duplicate declaration. Distinct operations therefore
    ''' need stems that differ by more than case.
    ''' </summary>
    Private CheckReturnBuyComplianceBuySerialNoOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SendOrPostCallback is declared as a Sub taking one Object parameter named state. A method
    ''' assigned here through AddressOf must be a Sub whose single parameter can accept that Object.
    ''' The state argument is the only data handed to the callback when it runs.
    ''' </summary>
    Private DeleteReturnedComplianceBuyViolationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Invoking one of these fields while it still holds Nothing throws a NullReferenceException,
    ''' so any code that calls a callback directly must assign it first. A field that is never
    ''' assigned stays Nothing for the life of the proxy and costs only one reference slot.
    ''' </summary>
    Private GetComplianceBuyInvestigatorOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' When a SendOrPostCallback is passed to SynchronizationContext.Post or
    ''' AsyncOperation.PostOperationCompleted, it runs in that context rather than on the thread
    ''' that finished the work. In a Windows Forms or WPF application that context is the UI thread,
    ''' so a callback run that way may touch controls directly.
    ''' </summary>
    Private GetContractPeriodDatesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Stamp-related operations are spread through the list rather than grouped. Besides this one
    ''' there are GetValidVendorStamps, the issue, replace and terminate trio, the StampReturned
    ''' pair, GetVendorStamp, GetVendorStamps, GetAllVendorStamps and the stamp issuance lookups. A
    ''' text search for "Stamp" is the practical way to see them together.
    ''' </summary>
    Private NeedToBeReissuedVendorStampsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The lower-case "and" in this stem does not matter to Visual Basic code, which may write
    ''' GetEventsandActivitiesOperationCompleted or GetEventsAndActivitiesOperationCompleted for
    ''' this same field. It does matter to any lookup done by string through reflection with default
    ''' binding, which compares names case-sensitively.
    ''' </summary>
    Private GetEventsandActivitiesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "FollowUp" is capitalised differently here than in stems such as GetAllEventsFollowups or
    ''' MoveFollowup. Because Visual Basic ignores case,
    ''' GetEventByFollowupActivityOperationCompleted refers to this same field. A new stem that
    ''' differs from an existing one only in that capital U would collide with it.
    ''' </summary>
    Private GetEventByFollowUpActivityOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetEventLogSubTabs and the two SubTab/Subtab follow-up stems after it are separate
    ''' operations. Their shared words do not tie them together in code; each has its own field and
    ''' its own event.
    ''' </summary>
    Private GetEventLogSubTabsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllEventsFollowupsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetSubTabEventsFollowups here and SaveSubtabEventsFollowups next differ in the case of "Tab"
    ''' as well as in the verb. The verb alone keeps them distinct. Code written with either
    ''' capitalisation still binds to the member that is actually declared.
    ''' </summary>
    Private GetSubTabEventsFollowupsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Save, Get and Delete variants of the same stem are independent operations. The same is true
    ''' of Update and Move. Removing one of them leaves the others and their events untouched, so
    ''' each can be added or removed on its own as long as the field and the event for that stem
    ''' change together.
    ''' </summary>
    Private SaveSubtabEventsFollowupsOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteSubtabEventsFollowupsOperationCompleted As System.Threading.SendOrPostCallback
    Private MoveFollowupOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Stems ending in "ReportData" cluster in several places in this list, not in one block, for
    ''' example here, near GetDefaultFoodPackageReportData, and in a long run further down. Their
    ''' position carries no grouping meaning; only the name pairs a field with its event.
    ''' </summary>
    Private GetVendorViolationReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCMPsReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetAncestorEventFollowup, GetFollowupActivitiesForAncestor and
    ''' GetParentChildActivitiesSummary sit next to each other but share no state here. Each is just
    ''' another callback slot, so the order in which callers start these operations does not depend
    ''' on anything in this class.
    ''' </summary>
    Private GetAncestorEventFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFollowupActivitiesForAncestorOperationCompleted As System.Threading.SendOrPostCallback
    Private GetParentChildActivitiesSummaryOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorCollectionByID and SaveVendorCollection follow the Get/Save pattern used for many
    ''' stems. The pattern appears again for rescissions, fines, civil money penalties and claims
    ''' just below, each pair with its own two fields and two events.
    ''' </summary>
    Private GetVendorCollectionByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorCollectionOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The Get stem spells "Rescission" and the Save stem on the next line spells "Recission". Both
    ''' names are used exactly as declared, so a search for one spelling finds only half of the
    ''' pair.
    ''' </summary>
    Private GetRescissionByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveRecissionOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' A long stem stays well within Visual Basic's identifier limit of 1023 characters.
    ''' GetSavedMonitoringEventsWithUnAssessedViolations has 48 characters, so the field is 66
    ''' characters, the event 57 and the handler type 69.
    ''' </summary>
    Private GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsAssociatedMonitoringEventsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMonitoringEventsWithViolationsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetViolationSummaryByClass and GetViolationSummaryListItems, declared much further down, are
    ''' different stems that begin with the same words. They pair with
    ''' GetViolationSummaryByClassCompleted and GetViolationSummaryListItemsCompleted respectively.
    ''' </summary>
    Private GetViolationSummaryByClassOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The fine stems here (add associated violations, get violations by fine ID, get the fine by
    ''' ID, save) have the same shape as the claim stems a few entries later, but in a different
    ''' order. The SaveFine and GetFine stems near the end of the list are separate operations from
    ''' SaveVendorFine and GetVendorFineByID.
    ''' </summary>
    Private AddVendorFineAssociatedViolationsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsByFineIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorFineByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorFineOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorAverageSales here and GetVendorMonthlyAverageSales a few entries down are distinct
    ''' operations with distinct events. Neither callback is shared with the other.
    ''' </summary>
    Private GetVendorAverageSalesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCivilMoneyPenaltyByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCivilMoneyPenaltyOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveClaim and SaveVendorClaim, four entries later, are separate members. Code that handles
    ''' completion of one does not hear about the other, because each raises only its own event.
    ''' </summary>
    Private SaveClaimOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteAndCreateNewActivityOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' DeleteEventFollowupByActivityID and the shorter DeleteEventFollowup declared much later are
    ''' separate stems. Their events are DeleteEventFollowupByActivityIDCompleted and
    ''' DeleteEventFollowupCompleted, so a handler attached to one does not run for the other.
    ''' </summary>
    Private DeleteEventFollowupByActivityIDOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The claim group mirrors the fine group above: associated violations, save, violations by
    ''' claim ID and claim by ID. Adding a fifth claim operation means adding one field here and one
    ''' event at the matching place in the event list.
    ''' </summary>
    Private AddVendorClaimAssociatedViolationsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorClaimOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsByClaimIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorClaimByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorMonthlyAverageSalesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Compliance-buy participant stems come in several near-identical forms. They include the EBT
    ''' plural here, the plain plural next, the singular GetComplianceBuyParticipant,
    ''' GetComplianceBuyParticipantByStateWic, and the save variants. A single letter or word
    ''' separates them, so each name must be copied exactly.
    ''' </summary>
    Private GetEBTComplianceBuyParticipantsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplianceBuyParticipantsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetComplianceBuyInvestigator, GetComplianceBuyInvestigators and
    ''' GetComplianceBuyInvestigatorByID are three separate members. The trailing "s" and "ByID" are
    ''' part of the identifiers. Dropping the "s" here would collide with the singular field
    ''' declared earlier in the list.
    ''' </summary>
    Private GetComplianceBuyInvestigatorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplianceBuyInvestigatorByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyParticipantsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyInvestigatorsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveOnlyComplianceBuy and SaveComplianceBuy, declared near the end of the list, are two
    ''' stems with two callbacks. The word "Only" keeps them distinct and carries into the event
    ''' name SaveOnlyComplianceBuyCompleted.
    ''' </summary>
    Private SaveOnlyComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorInvestigation and SaveVendorInvestigation form a pair. GetTipVendorInvestigation,
    ''' declared much later, is a third and separate stem.
    ''' </summary>
    Private GetVendorInvestigationOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorInvestigationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The four package stems cover get, update, save and delete. Each keeps its own callback, so
    ''' more than one of them can be pending at once without sharing any field in this class.
    ''' </summary>
    Private GetComplianceBuyPackagesOperationCompleted As System.Threading.SendOrPostCallback
    Private UpdateComplianceBuyPackagesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyPackagesOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteComplianceBuyPackagesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' VendorQuickSearch and the bare Search stem a little further down are distinct operations.
    ''' Their events are VendorQuickSearchCompleted and SearchCompleted.
    ''' </summary>
    Private VendorQuickSearchOperationCompleted As System.Threading.SendOrPostCallback
    Private VendorEventReassignOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFITypesByPeerGroupOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Monitor-resource stems appear here as get, save and delete. GetMonitorResourcesByFeature and
    ''' GetVendorMonitoringResources appear later as separate members, so their events are separate
    ''' too.
    ''' </summary>
    Private GetMonitorResourcesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveMonitorResourcesOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteMonitorResourcesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The three VendorReport stems begin with a noun rather than a verb. The field and event names
    ''' simply append their suffixes, giving VendorReportPeerGroupPricingCompleted and the like.
    ''' </summary>
    Private VendorReportBenefitsRedeemedOperationCompleted As System.Threading.SendOrPostCallback
    Private VendorReportPeerGroupPriceOverrideOperationCompleted As System.Threading.SendOrPostCallback
    Private VendorReportPeerGroupPricingOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveLogo, GetLogo and DeleteLogo form a group. CheckLogo appears further down with its own
    ''' callback and event.
    ''' </summary>
    Private SaveLogoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetLogoOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteLogoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCommRequestURLOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Mail-merge stems are split across three places: GetMailMergeFields here,
    ''' CheckMailMergeFields with the zone entries, and GetMailMergeData with the owner entries.
    ''' Each is a separate member.
    ''' </summary>
    Private GetMailMergeFieldsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorOnlineApplicationParametersOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The verb here is "Set", not "Save". The event is therefore
    ''' SetVendorOnlineApplicationParametersCompleted, and a search for Save variants will not find
    ''' it.
    ''' </summary>
    Private SetVendorOnlineApplicationParametersOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Zone stems (vendors with zones, selected vendor with zone, save, get and delete zone) are
    ''' separate from the later Areas stems, such as GetAllVendorsWithAreas.
    ''' IsCorporateParentZonesUse is also separate, so "Zone" and "Area" members do not share
    ''' callbacks.
    ''' </summary>
    Private GetAllVendorsWithZonesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSelectedVendorWithZoneOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorZonesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetZonesOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteZoneOperationCompleted As System.Threading.SendOrPostCallback
    Private CheckMailMergeFieldsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Price-list stems appear here (dates, previous lists), later as GetVendorPendingPriceList,
    ''' GetVendorPeerGroupPriceLists, and again near the end (price lists, UPC price lists, saving a
    ''' price and a new list). Each is a separate slot.
    ''' </summary>
    Private GetPriceListDatesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPreviousVendorPriceListsOperationCompleted As System.Threading.SendOrPostCallback
    Private SubmitEmailJobOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetRetailItems and SaveRetailItems pair with each other. IsRetailItemInUse is declared
    ''' further down with its own event, IsRetailItemInUseCompleted.
    ''' </summary>
    Private GetRetailItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveRetailItemsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The owner stems include singular and plural forms of both Get and Save, giving four distinct
    ''' members plus DeleteOwner. DeletePartnershipOwner appears much later as a further separate
    ''' operation.
    ''' </summary>
    Private GetOwnerOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOwnersOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveOwnerOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveOwnersOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteOwnerOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMailMergeDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetDefaultFoodPackageReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' These stems spell "Occurence" with one "r", as does SaveOccurence later, while
    ''' GetAllOccurrencesBelow spells it with two. The names are used as written, so a search must
    ''' try both spellings to find every occurrence-related member.
    ''' </summary>
    Private DeleteOccurenceOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOccurenceAndActivitiesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetScheduledMonitoringVisits and SaveScheduledMonitoringVisits, declared later, form a pair
    ''' across the list. Their events are GetScheduledMonitoringVisitsCompleted and
    ''' SaveScheduledMonitoringVisitsCompleted.
    ''' </summary>
    Private GetScheduledMonitoringVisitsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This member and GetComplianceBuyFIOperationCompleted further down are separate members with
    ''' different spellings, each paired with its own event. Renaming one to match the other would
    ''' cause a duplicate member declaration.
    ''' </summary>
    Private GetComplainceBuyFIOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyFIOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' IsServerAvailable begins with "Is". Its event, IsServerAvailableCompleted, follows the same
    ''' suffix rule as the others and has no special place in the ordering.
    ''' </summary>
    Private IsServerAvailableOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetRedemptionVendors and GetRedemptionData are distinct from GetRedemptionHistory and from
    ''' GetRedeemptionChange further down, whose stem spells "Redeemption". Each spelling must be
    ''' reproduced exactly in its event name.
    ''' </summary>
    Private GetRedemptionVendorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetRedemptionDataOperationCompleted As System.Threading.SendOrPostCallback
    Private IsRetailItemInUseOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Zones" here joins the zone vocabulary used earlier, but this stem is independent of the
    ''' zone group. Its event is IsCorporateParentZonesUseCompleted.
    ''' </summary>
    Private IsCorporateParentZonesUseOperationCompleted As System.Threading.SendOrPostCallback
    Private GetBaseFoodCategoriesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private CheckLogoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMonitoringEventsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllOccurrencesBelowOperationCompleted As System.Threading.SendOrPostCallback
    Private GetValidVendorStampsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Online-profile stems include a plain get and a by-username get. Because GetOnlineProfiles is
    ''' a prefix of GetOnlineProfilesByUsername, a search for the shorter name also finds the longer
    ''' one.
    ''' </summary>
    Private SaveOnlineProfilesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOnlineProfilesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOnlineProfilesByUsernameOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetNextPVendorID and SavePVendor keep the capital P joined to "Vendor". Visual Basic would
    ''' also accept "Pvendor" for the same member, because case does not matter to the compiler.
    ''' </summary>
    Private GetNextPVendorIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SavePVendorOperationCompleted As System.Threading.SendOrPostCallback
    Private HasAppVendorRecordOperationCompleted As System.Threading.SendOrPostCallback
    Private TransmitEBTVendorFileOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveAbusesNoted, GetAbuse and, later, GetAbuses are three members. Only the trailing "s"
    ''' separates GetAbuse from GetAbuses.
    ''' </summary>
    Private SaveAbusesNotedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAbuseOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Monitor-area stems run from GetMonitorArea to SaveMonitorAreas, with GetSanctionPointTotal
    ''' placed in between. That placement has no meaning in code: the list order guides readers but
    ''' is never consulted at run time.
    ''' </summary>
    Private GetMonitorAreaOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMonitorAreaDataOperationCompleted As System.Threading.SendOrPostCallback
    Private UpdateMonitorAreaDataOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteMonitorAreaOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSanctionPointTotalOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveMonitorAreasOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The four food-instrument stems differ only in their endings: ByID, none, ForType and Set.
    ''' GetFoodInstrument is a prefix of the others, so a search for it matches all four fields and
    ''' their events.
    ''' </summary>
    Private GetFoodInstrumentByIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentForTypeOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentSetOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The survey and application stems after this one mix Save and Send verbs. Each verb is part
    ''' of its own name, so SendOnlinePriceSurvey and SaveOnlinePriceSurveyResponses do not share a
    ''' callback or an event.
    ''' </summary>
    Private SaveOnlinePriceSurveyResponsesOperationCompleted As System.Threading.SendOrPostCallback
    Private SendOnlinePriceSurveyOperationCompleted As System.Threading.SendOrPostCallback
    Private SendOnlineApplicationOperationCompleted As System.Threading.SendOrPostCallback
    Private SendInvitationToApplyOnlineOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveOnlineApplicationResponsesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorSanctionPointsListItemsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Voucher-batch stems include get, save, delete-from, close, post and total updates. Each
    ''' keeps a separate callback, so a close and a post for the same batch started together would
    ''' complete through different events.
    ''' </summary>
    Private GetVoucherBatchOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVoucherBatchOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVoucherReconciliationOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteVoucherFromBatchOperationCompleted As System.Threading.SendOrPostCallback
    Private CloseVoucherBatchOperationCompleted As System.Threading.SendOrPostCallback
    Private PostVoucherBatchOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorBillingStatementDataOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVoucherDetailsOperationCompleted As System.Threading.SendOrPostCallback
    Private UpdateVoucherBatchTotalsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorListingsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTrainingAttendedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorProfileOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllVendorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllVendorNamesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The underscore in GetAllVendors_Report is part of the identifier. The event is
    ''' GetAllVendors_ReportCompleted, and the stem is unrelated to GetAllVendors on the line above.
    ''' </summary>
    Private GetAllVendors_ReportOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTipReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Digits inside an identifier are allowed as long as the name does not start with one. Here
    ''' "90" stays part of the stem and carries into the event,
    ''' GetVendorsWithNoRedemptionsInLast90DaysCompleted.
    ''' </summary>
    Private GetVendorsWithNoRedemptionsInLast90DaysOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorWithoutMonitoringVisitReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorNoOnsiteVisitsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorFIDetailOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorPendingPriceListOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetDataSet and GetStatement are short, generic stems. A search for GetDataSet also matches
    ''' GetInvAuditDatasetForFoodItemExcelExport and GetInvAuditDatasetForUPCExcelExport, because
    ''' case-insensitive searches treat DataSet and Dataset alike.
    ''' </summary>
    Private GetDataSetOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStatementOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorScanEventImageOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorImageOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteVendorImageOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveVendorImageAndOccurence and SaveVendorImage are separate stems. The longer one ends with
    ''' the one-r "Occurence" spelling used elsewhere in this list.
    ''' </summary>
    Private SaveVendorImageAndOccurenceOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorImageOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorImagesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The EBT MAR stems cover variables, calculation, new values, approvals, overrides and
    ''' notifications. The MAR stems AddMissingMarValues and GetMissingIntialMarCategories come
    ''' later, and Visual Basic treats "Mar" and "MAR" as the same letters in an identifier.
    ''' </summary>
    Private GetEBTMARVariablesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEBTMARVariablesOperationCompleted As System.Threading.SendOrPostCallback
    Private CalculateEBTMAROperationCompleted As System.Threading.SendOrPostCallback
    Private SaveNewMARsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMARApprovalsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveMARApprovalsOperationCompleted As System.Threading.SendOrPostCallback
    Private LoadMAROverrideOperationCompleted As System.Threading.SendOrPostCallback
    Private GetEBTNotificationOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEBTNotificationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetComplianceBuyParticipant is the singular form. The plural GetComplianceBuyParticipants is
    ''' declared earlier, and only the final "s" keeps the two fields from colliding.
    ''' </summary>
    Private GetComplianceBuyParticipantOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This field sits next to GetComplainceBuyFIOperationCompleted above but is a different
    ''' member. Both must be kept, because each has its own public completion event.
    ''' </summary>
    Private GetComplianceBuyFIOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplianceBuyParticipantByStateWicOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' EmailComplianceBuyDataErrors begins with "Email", so it sorts away from the other
    ''' compliance-buy stems in an alphabetical member list. Its event is
    ''' EmailComplianceBuyDataErrorsCompleted.
    ''' </summary>
    Private EmailComplianceBuyDataErrorsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The mode stems say "Geographic" and the area stems on the following lines say
    ''' "Geographical". The two spellings belong to different operations and must not be made
    ''' uniform.
    ''' </summary>
    Private GetVendorGeographicAreaModeOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorGeographicAreaModeOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorGeographicalAreasOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorGeographicalAreasOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The Areas stems mirror the Zones stems earlier: all vendors with areas, selected vendor with
    ''' area, and save. They are separate members with separate events.
    ''' </summary>
    Private GetAllVendorsWithAreasOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSelectedVendorWithAreaOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorsWithAreasOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorsForMonitoring and GetVendorMonitoringResources both involve monitoring but are
    ''' unrelated slots. Each callback is independent of the other.
    ''' </summary>
    Private GetVendorsForMonitoringOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorMonitoringResourcesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveScheduledMonitoringVisitsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The operation name already ends in "Completed", so the usual suffix is appended after it.
    ''' That produces "SaveMonitoringVisitCompletedOperationCompleted" here and
    ''' "SaveMonitoringVisitCompletedCompleted" for the event. Shortening either name would break
    ''' the name-based pairing used throughout the class.
    ''' </summary>
    Private SaveMonitoringVisitCompletedOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveScanDocumentActivity and GetVendorScanEventImage, declared earlier, both include "Scan".
    ''' They are still separate members with separate completion events.
    ''' </summary>
    Private SaveScanDocumentActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorEventOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Inventory-audit stems use two prefixes, "GetInvAudit" and "GetInventoryAudit", and some add
    ''' an underscore, such as GetInvAudit_ChangeExcludeList. Searching for only one prefix misses
    ''' part of the group.
    ''' </summary>
    Private GetInvAuditDatasetForFoodItemExcelExportOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAuditDatasetForUPCExcelExportOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInventoryAuditByEventIDOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveInventoryAuditAndEventOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInventoryAuditEntriesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAuditListsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorTradeNameOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetInventoryAuditFIs here and SaveInventoryAuditfis a few entries later differ in the case
    ''' of "FIs" as well as in the verb. Because Visual Basic ignores case, a new
    ''' GetInventoryAuditfis stem would collide with this one.
    ''' </summary>
    Private GetInventoryAuditFIsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveInventoryAuditOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEventRelationshipOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveInventoryAuditEntriesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The three SaveHighRisk stems here pair with the GetHighRisk stems declared much later, such
    ''' as GetHighRiskCriterias and GetHighRiskCriteriaVendorManualSets. Get and Save are separate
    ''' slots, so a save completing does not raise a get event.
    ''' </summary>
    Private SaveHighRiskCriteriasOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveHighRiskCriteriaVendorManualSetsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveHighRiskAnalysisResultsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveInventoryAuditfisOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveInventoryAuditInvoicesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInventoryAuditInvoicesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAudit_ChangeExcludeListOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveUserSignature, GetUserSignature and GetHasSignatureUserIDs are three members. The third
    ''' begins with "GetHas", so a search for "HasSignature" or "Signature" finds it, but a search
    ''' for "UserSignature" does not.
    ''' </summary>
    Private SaveUserSignatureOperationCompleted As System.Threading.SendOrPostCallback
    Private GetUserSignatureOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHasSignatureUserIDsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorCommunicationOperationCompleted As System.Threading.SendOrPostCallback
    Private LoadInventoryAuditVisitSummaryOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAudit_ReportOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteInvAuditOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Vouches" in this stem is used exactly as declared. The event is
    ''' LoadInventoryAuditVouchesRedeemedCompleted, and the stem is unrelated to the Voucher stems
    ''' used elsewhere.
    ''' </summary>
    Private LoadInventoryAuditVouchesRedeemedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorFollowupCollectionFromIDOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The peer-group reassessment stems include a plain reassess, a save and an imported-groups
    ''' reassess. They are three operations, and the word "Reassess" alone does not link them in
    ''' code.
    ''' </summary>
    Private GetPeerGroupAssessmentOptionsOperationCompleted As System.Threading.SendOrPostCallback
    Private SavePeerGroupAssessmentOptionsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPeerGroupMatchingPercentageOperationCompleted As System.Threading.SendOrPostCallback
    Private ReassessPeerGroupsOperationCompleted As System.Threading.SendOrPostCallback
    Private SavePeerGroupReassessmentsOperationCompleted As System.Threading.SendOrPostCallback
    Private ReassessImportedPeerGroupsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorCertificationStepsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorCertificationStepsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This stem begins with "GetCompleted", so its event,
    ''' GetCompletedVendorCertificationStepsCompleted, contains "Completed" twice. A search for
    ''' names ending in "Completed" still finds exactly one event for this stem.
    ''' </summary>
    Private GetCompletedVendorCertificationStepsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCustomActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCustomActivityOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The three cost-containment stems cover food items, a decision save and a summary. Each gets
    ''' its own event, so completion handlers for them can be attached independently.
    ''' </summary>
    Private GetCostContainmentFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCostContainmentDecisionOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCostContainmentSummaryOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorData and EditVendor are separate operations. "Edit" is used in place of "Save"
    ''' here, so the event is EditVendorCompleted.
    ''' </summary>
    Private GetVendorDataOperationCompleted As System.Threading.SendOrPostCallback
    Private EditVendorOperationCompleted As System.Threading.SendOrPostCallback
    Private GetProfileOfVendorsDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPeerGroupStructureDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPathCostContainmentCertificationDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAvgPaymenttoVendorDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCostNeutralityReportDetailDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentTypeItemDescriptionDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetQuartersBasisDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPathCostNeutralityDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The SNAP stems place "SNAP" at the end, after VendorEvent. A search for GetVendorEvent
    ''' therefore matches GetVendorEventSNAP as well as GetVendorEvent and GetVendorEvents.
    ''' </summary>
    Private DeleteVendorEventSNAPOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorEventSNAPOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorEventSNAPOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The violation-classification and violation-type stems include GetMaxViolationType and
    ''' ViolationIsAssigned. The latter begins with a noun, so its event is
    ''' ViolationIsAssignedCompleted.
    ''' </summary>
    Private SaveViolationClassificationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationClassificationOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteViolationClassificationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationClassificationItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveViolationTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private ViolationIsAssignedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMaxViolationTypeOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Id" here and "ID" in stems such as GetVendorClaimByID are the same letters to Visual Basic,
    ''' which compares identifiers without case. A new stem written as GetViolationAlertbyVendorID
    ''' would collide with this field.
    ''' </summary>
    Private GetViolationAlertbyVendorIdOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFirstDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The application stems here include received, action dates, signature page, denial and the
    ''' wizard save. They are the Get/Save halves for each item, and SaveApplicationWizard has no
    ''' Get partner in the list.
    ''' </summary>
    Private GetApplicationReceivedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetActionDatesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveActionDatesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSignaturePageOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveSignaturePageOperationCompleted As System.Threading.SendOrPostCallback
    Private GetDenialOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveDenialOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveApplicationWizardOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Hearing and appeal stems split Save into Event and Followup variants, such as
    ''' SaveHearingEvent and SaveHearingFollowup. These are separate slots with separate events.
    ''' </summary>
    Private GetHearingOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveHearingEventOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveHearingFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAppealOperationCompleted As System.Threading.SendOrPostCallback
    Private GetApplicationSurveysOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFinalDispositionOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveAppealOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFinalDispositionOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetTelephoneCall has two save stems, SaveTelephoneCallFollowup and SaveTelephoneCallEvent.
    ''' They are declared in Followup-then-Event order, the reverse of the hearing group.
    ''' </summary>
    Private GetTelephoneCallOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveTelephoneCallFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveTelephoneCallEventOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetTermDisqualification and the plural GetTermDisqualifications declared later differ by one
    ''' letter. Each has its own callback and event.
    ''' </summary>
    Private GetTermDisqualificationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFollowupRelationshipsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCorporateParentOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveWholesalerOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The monitoring-visit stems include get, event and follow-up saves, and
    ''' GetLatestMonitoringVisit a few entries later. SaveMonitoringVisitCompleted, declared
    ''' earlier, is another separate member of this family.
    ''' </summary>
    Private GetMonitoringVisitOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveMonitoringVisitEventOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveMonitoringVisitFollowupOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The corporate-parent stems include a single get, a lookup by headquarters ID, and later the
    ''' plural, DataTable and for-vendor variants. Each form is a distinct member with a distinct
    ''' event.
    ''' </summary>
    Private GetCorporateParentOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateParentsByHeadquartersIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetWholesalerOperationCompleted As System.Threading.SendOrPostCallback
    Private GetLatestMonitoringVisitOperationCompleted As System.Threading.SendOrPostCallback
    Private GetProbationOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveProbationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodBasketItemsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' RecalculatePeerPrice and RecalculateAllPeerPrices differ by "All" and a plural. They are
    ''' separate operations, so a handler for one does not run for the other.
    ''' </summary>
    Private RecalculatePeerPriceOperationCompleted As System.Threading.SendOrPostCallback
    Private RecalculateAllPeerPricesOperationCompleted As System.Threading.SendOrPostCallback
    Private AddMissingMarValuesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Intial" in this stem is spelled as declared. The event
    ''' GetMissingIntialMarCategoriesCompleted uses the same letters, so both must be written with
    ''' that spelling.
    ''' </summary>
    Private GetMissingIntialMarCategoriesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' These three GetInvAudit_ stems keep the underscore. GetInvAudit_RedeemedFoods is a prefix of
    ''' GetInvAudit_RedeemedFoodInsts, so a search for the shorter name also finds the longer one.
    ''' </summary>
    Private GetInvAudit_RedeemedFoodsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAudit_RedeemedFoodInstsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetInvAudit_ReceivedFoodsByUPCOperationCompleted As System.Threading.SendOrPostCallback
    Private SavePeerGroupOperationCompleted As System.Threading.SendOrPostCallback
    Private SavePeerGroupFoodItemOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The store-type stems pluralise only the Get. GetStoreTypes pairs with the singular
    ''' SaveStoreType and DeleteStoreType.
    ''' </summary>
    Private GetStoreTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveStoreTypeOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteStoreTypeOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetOtherWicPrograms, GetOtherWicProgramsServed and GetAvailableWicPrograms, declared later,
    ''' are three different stems. The first is a prefix of the second.
    ''' </summary>
    Private GetOtherWicProgramsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOtherQuestionsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAppOtherQuestionsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveOtherWicProgramOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteOtherWicProgramOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteWholesalerOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The three banking stems are independent slots. A "Banking" prefix search finds all three
    ''' fields and all three events.
    ''' </summary>
    Private GetBankingPriceInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetBankingVendorFileItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetBankingNewFIIssuanceInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetItemPurchaseSizesOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteFoodDistributionItemOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFoodDistributionItemOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The food-check-bundle stems use Get and Save with the plain stem, but Delete uses
    ''' "ReturnedCheckBundle". That delete operation has a different stem from the other two.
    ''' </summary>
    Private GetFoodCheckBundleOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFoodCheckBundleOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteReturnedCheckBundleOperationCompleted As System.Threading.SendOrPostCallback
    Private DeletePartnershipOwnerOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteCorporateParentOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Applicaiton" in this stem is spelled as declared. The event
    ''' GetOutstandingApplicaitonListItemsCompleted repeats the same letters.
    ''' </summary>
    Private GetOutstandingApplicaitonListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorComplaintReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorMonitoringReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllUPCsWithDIOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorViolationPointsListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateStoresOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' A member with the same stem plus a trailing "1" also exists further down. The two are
    ''' distinct operations with distinct callbacks and events.
    ''' </summary>
    Private GetRedemptionHistoryOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The stems from here to the routine monitoring entry end in "ListItems", "Vendors" or "Items"
    ''' and sit together in the list. Nothing in code relies on that grouping.
    ''' </summary>
    Private GetTrainingHistoryOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighRiskReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStateRegistrationListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAuthorizedVendorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTerminatedVendorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationSummaryListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAnnualTrainingRosterItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorByCountyOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorsByCountyListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetRoutineMonitoringReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateVendorsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveComplianceBuyFollowup and SaveComplianceBuyFollowupNode differ by the trailing "Node".
    ''' The shorter name is a prefix of the longer, so a search for it finds both.
    ''' </summary>
    Private SaveComplianceBuyFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyFollowupNodeOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' VoidComplianceBuy and VoidEBTComplianceBuy are separate operations. HasUnvoidedChecks, which
    ''' follows, is a third member with its own event.
    ''' </summary>
    Private VoidComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private VoidEBTComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private HasUnvoidedChecksOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorRankingInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private LoadVendorRankingOfChecksRedeemedOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' A long run of report-data stems starts here. Several embed digits or percentages in the
    ''' name, such as GetFIRedeemed5DollarMaxReportData and GetFIRedeemed85PercentMaxReportData. The
    ''' digits are ordinary identifier characters and carry into the event names.
    ''' </summary>
    Private GetHighCostVendorSummaryByVendorReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodDistributionItemsPricesReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorErrorAnalysisReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSmallVolumeVendorReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetEstablishVendorPeerGroupsReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorSummaryByPeerReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOverchargesReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Names here do not always start with a verb such as Get or Save. The pairing with the event
    ''' is purely the operation name plus a suffix, whatever the name looks like.
    ''' </summary>
    Private VendorsWithNoActivityReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFIRedeemed5DollarMaxReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFIRedeemed85PercentMaxReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorActivitySummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetPercentageOfIncreaseInFIOverPrevMonthRedReportData has 53 characters. That makes the
    ''' field 71 characters, the event 62 and the handler type 74, all far below Visual Basic's
    ''' identifier limit.
    ''' </summary>
    Private GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private RandomFITypeSampleReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighCostFoodInstrumentsReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' "Redeemption" is spelled as declared, unlike the "Redemption" stems elsewhere. Its event is
    ''' GetRedeemptionChangeCompleted.
    ''' </summary>
    Private GetRedeemptionChangeOperationCompleted As System.Threading.SendOrPostCallback
    Private GetLowVarianceVendorSummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The VQS stems come in singular and plural pairs, SaveVQSResponse and SaveVQSResponses, then
    ''' SaveVQSMap and SaveVQSMaps. Each singular name is a prefix of its plural, so the fields are
    ''' distinct identifiers even though the text overlaps.
    ''' </summary>
    Private SaveVQSResponseOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVQSResponsesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVQSMapOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVQSMapsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPrepaymentEditCostSavingReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorParticipantRatiosOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStampIssuanceFileListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAveActualPriceComparisonListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighCostVendorSummaryByFITypeReportDataOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorPeerGroupPriceListsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplaintTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplaintTypeOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsByAreaOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAbusesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationsForVendorOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The SearchFor stems all begin with "SearchFor" and cover voucher batches, details,
    ''' reconciliation views, batch vouchers and reconciliations. GetVoucherReconciliationRejections
    ''' sits among them but starts with Get.
    ''' </summary>
    Private SearchForVoucherBatchesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVoucherReconciliationRejectionsOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchForVoucherDetailOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchForVoucherReconciliationViewItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchForVoucherBatchVouchersOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchForVoucherReconciliationsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFAEventActionDatesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetPeerGroupsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateParentsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateParentsDataTableOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorporateParentsForVendorOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The GetHighRisk and GetTip stems alternate in the list. GetTipVendorInvestigation and
    ''' GetTipAnalysisCriteria are not grouped together, so a "Tip" search is needed to find both.
    ''' </summary>
    Private GetHighRiskCriteriasOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighRiskFiscalYearsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTipVendorInvestigationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighRiskFiscalYearCriteriaOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTipAnalysisCriteriaOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSavedHighRiskValuesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighRiskValuesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetHighRiskCriteriaVendorManualSetsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetEducationalBuy pairs with two saves, a follow-up and an event. They are declared in
    ''' Followup-then-Event order, and each has its own completion event.
    ''' </summary>
    Private GetEducationalBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEducationalBuyFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEducationalBuyEventOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMonitorResourcesByFeatureOperationCompleted As System.Threading.SendOrPostCallback
    Private GetClosingFollowupActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveClosingFollowupActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private GetRedeemedFoodInstrumentsByVendorOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorEventsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendors, GetVendorsForComboBox and GetVendorsForComboBoxEnrolledAndTerminated form a
    ''' prefix chain. A search for the shortest name matches all three fields and all three events.
    ''' </summary>
    Private GetVendorsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorsForComboBoxOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetFollowupActivity, DeleteEventFollowup and GetEvent here have Save counterparts a little
    ''' further down: SaveEvent, SaveFollowupActivity and SaveOccurence. Each Get or Save still owns
    ''' its own callback.
    ''' </summary>
    Private GetFollowupActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteEventFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private GetEventOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorStampOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAvailableWicProgramsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The wholesaler stems include plural, type-for-wholesaler, types, and vendors-by-type.
    ''' GetWholesaler and SaveWholesaler appear earlier and DeleteWholesaler in between, so the
    ''' wholesaler family is split across three places.
    ''' </summary>
    Private GetWholesalersOperationCompleted As System.Threading.SendOrPostCallback
    Private GetWholesalerTypesForWholesalerOperationCompleted As System.Threading.SendOrPostCallback
    Private GetWholesalerTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorsForWholesalerByTypeOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorInfo and GetAppWizardVendorInfo differ by the "AppWizard" prefix. SaveVendorInfo,
    ''' declared later, pairs by stem with GetVendorInfo.
    ''' </summary>
    Private GetVendorInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAppWizardVendorInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorFiscalYearsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This member is separate from GetRedemptionHistoryOperationCompleted. The trailing digit is
    ''' part of the name and carries over to its event, GetRedemptionHistory1Completed.
    ''' </summary>
    Private GetRedemptionHistory1OperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveVendorInfo pairs by stem with GetVendorInfo above. Its event is SaveVendorInfoCompleted,
    ''' which sits in the matching position in the event list.
    ''' </summary>
    Private SaveVendorInfoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetOtherWicProgramsServedOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEventOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFollowupActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveOccurenceOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorClinicAssociationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorPriceLists and GetVendorUpcPriceLists differ by "Upc". SaveVendorPrice and
    ''' SaveNewPriceList, which follow, are separate saves with separate events.
    ''' </summary>
    Private GetVendorPriceListsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorUpcPriceListsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorPriceOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveNewPriceListOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetReinstate and SaveReinstate pair, and SaveWaitingList follows with no Get partner. The
    ''' list does not require every Save to have a Get.
    ''' </summary>
    Private GetReinstateOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveReinstateOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveWaitingListOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorAgenciesOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' Issue, Replace and Terminate for vendor stamps each have a matching Get lookup:
    ''' GetStampIssuance, GetStampReplacement and GetStampTermination. The six slots are
    ''' independent.
    ''' </summary>
    Private IssueVendorStampOperationCompleted As System.Threading.SendOrPostCallback
    Private ReplaceVendorStampOperationCompleted As System.Threading.SendOrPostCallback
    Private TerminateVendorStampOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStampIssuanceOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStampReplacementOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStampTerminationOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorStampsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetAllVendorStampsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' CreateApplicant and LogApplicant are separate operations. Their events,
    ''' CreateApplicantCompleted and LogApplicantCompleted, fire independently.
    ''' </summary>
    Private CreateApplicantOperationCompleted As System.Threading.SendOrPostCallback
    Private LogApplicantOperationCompleted As System.Threading.SendOrPostCallback
    Private SendLettersOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorLetterType and GetVendorLetterTypes differ only by the trailing "s". They are
    ''' distinct identifiers, and SendLetters above is a third, unrelated stem.
    ''' </summary>
    Private GetVendorLetterTypeOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorLetterTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorNoteOperationCompleted As System.Threading.SendOrPostCallback
    Private DeleteVendorNoteOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetOtherOwnershipStructures is plural. The singular save, SaveOtherOwnershipStructure, sits
    ''' at the end of the field list.
    ''' </summary>
    Private GetOtherOwnershipStructuresOperationCompleted As System.Threading.SendOrPostCallback
    Private SearchTrainingOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetFoodInstrumentTypes, GetFoodInstrumentTypeFoodItems and GetFoodInstrumentTypeFoodItemsSet
    ''' are distinct stems despite their shared prefix. SaveFoodInstrumentType, a few entries later,
    ''' is the save partner of the first.
    ''' </summary>
    Private GetFoodInstrumentTypesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentTypeFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFoodInstrumentTypeFoodItemsSetOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetVendorsWithInvAudits, GetVendorInvAuditDates and GetVendorInvAudits concern the same
    ''' subject but are three separate slots, each with its own event.
    ''' </summary>
    Private GetVendorsWithInvAuditsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorInvAuditDatesOperationCompleted As System.Threading.SendOrPostCallback
    Private GetVendorInvAuditsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFoodInstrumentTypeOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveScheduledTraining, SaveScheduledTraining1 and SaveScheduledTraining2 are three separate
    ''' members, each with its own callback and event. They should not be merged or renumbered,
    ''' because the digits appear in the public event names.
    ''' </summary>
    Private SaveScheduledTrainingOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This is the second of three scheduled-training save callbacks. The "2" variant is declared
    ''' lower in the list.
    ''' </summary>
    Private SaveScheduledTraining1OperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' GetTrainingScheduledListItems, GetTrainingScheduled and GetTrainingScheduledByEventID form a
    ''' prefix chain. The word order here is "TrainingScheduled", while the save stems use
    ''' "ScheduledTraining", so a search needs both orders.
    ''' </summary>
    Private GetTrainingScheduledListItemsOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTrainingScheduledOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTrainingScheduledByEventIDOperationCompleted As System.Threading.SendOrPostCallback
    Private GetTermDisqualificationsOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The compliance-buy stems from here down include list forms, returned buys, returned FIs by
    ''' ID, returned checks by serial number, participant ID and the minimum vendor ID length. Each
    ''' get has its own field, so none of these lookups shares a callback.
    ''' </summary>
    Private GetComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplianceBuyListOperationCompleted As System.Threading.SendOrPostCallback
    Private GetReturnedComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private GetReturnedFIByComplianceBuyReturnedIdOperationCompleted As System.Threading.SendOrPostCallback
    Private GetReturnedComplianceBuyChecksBySerialNoOperationCompleted As System.Threading.SendOrPostCallback
    Private GetParticipantIdOperationCompleted As System.Threading.SendOrPostCallback
    Private GetMinimumVendorIDLengthOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveComplianceBuy, SaveEBTComplianceBuyParticipant, SaveComplianceBuyList and
    ''' SaveReturnedComplianceBuy are four separate saves. SaveOnlyComplianceBuy, declared near the
    ''' top of the list, is a fifth.
    ''' </summary>
    Private SaveComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveEBTComplianceBuyParticipantOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplianceBuyListOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveReturnedComplianceBuyOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' A second field, SaveTrainingAttended1OperationCompleted, is declared further down for a
    ''' separate operation.
    ''' </summary>
    Private SaveTrainingAttendedOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This is the third scheduled-training save callback, distinct from the members without a
    ''' digit and with "1".
    ''' </summary>
    Private SaveScheduledTraining2OperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveSpecialTraining pairs with GetSpecialTraining further down. Its event is
    ''' SaveSpecialTrainingCompleted.
    ''' </summary>
    Private SaveSpecialTrainingOperationCompleted As System.Threading.SendOrPostCallback
    Private GetViolationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveViolations and SaveViolation differ only by the trailing "s". The plural name is not a
    ''' prefix of the singular, so a search for SaveViolation finds both, but a search for
    ''' SaveViolations finds only one.
    ''' </summary>
    Private SaveViolationsOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveViolationOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The sanction, fine, complaint and corrective-action stems mostly come as Save/Get pairs. The
    ''' Save sometimes comes first and sometimes second, which has no effect beyond keeping the
    ''' event list in the same order.
    ''' </summary>
    Private SaveSanctionEventOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveSanctionFollowupOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSanctionOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveFineOperationCompleted As System.Threading.SendOrPostCallback
    Private GetFineOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveComplaintOperationCompleted As System.Threading.SendOrPostCallback
    Private GetComplaintOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveResolvedComplaintOperationCompleted As System.Threading.SendOrPostCallback
    Private GetResolvedComplaintOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCorrectiveActionOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorrectiveActionOperationCompleted As System.Threading.SendOrPostCallback
    Private GetCorrectiveActionPlanOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveCorrectiveActionPlanOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' The termination stems use "TermDisqualification" for the event and follow-up saves, and
    ''' "VendorTermination" for the follow-up activity save. These are three separate operations.
    ''' </summary>
    Private SaveTermDisqualificationEventOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveVendorTerminationFollowupActivityOperationCompleted As System.Threading.SendOrPostCallback
    Private SaveTermDisqualificationFollowupOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveStampReturned and GetStampReturned pair together. They are separate from
    ''' NeedToBeReissuedVendorStamps and the issue, replace and terminate stamp stems.
    ''' </summary>
    Private SaveStampReturnedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetStampReturnedOperationCompleted As System.Threading.SendOrPostCallback
    Private GetSpecialTrainingOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' HasScheduledTraining begins with "Has", like HasAppVendorRecord and HasUnvoidedChecks. Its
    ''' event is HasScheduledTrainingCompleted.
    ''' </summary>
    Private HasScheduledTrainingOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This is paired with the event SaveTrainingAttended1Completed and is independent of
    ''' SaveTrainingAttendedOperationCompleted.
    ''' </summary>
    Private SaveTrainingAttended1OperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' SaveOtherOwnershipStructure is the singular save partner of GetOtherOwnershipStructures. Its
    ''' event sits in the matching place in the event list below.
    ''' </summary>
    Private SaveOtherOwnershipStructureOperationCompleted As System.Threading.SendOrPostCallback
    ''' <summary>
    ''' This is the only field in the class that is not an operation callback, and it has no
    ''' matching event. As a Boolean it is False until something assigns it, so it should not be
    ''' counted when checking that fields and events line up.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    ''' <summary>
    ''' For each event declared this way, Visual Basic creates a hidden private field named after
    ''' the event plus "Event", here GetViolationAlertbyClassificationCompletedEvent. It also
    ''' creates add_ and remove_ accessor methods. No other member of the class may use any of those
    ''' names.
    ''' </summary>
    Public Event GetViolationAlertbyClassificationCompleted As GetViolationAlertbyClassificationCompletedEventHandler
    ''' <summary>
    ''' RaiseEvent on an event with no subscribers does nothing and throws no exception. A caller
    ''' that never attaches a handler simply gets no notification.
    ''' </summary>
    Public Event GetTotalViolationsCompleted As GetTotalViolationsCompletedEventHandler
    ''' <summary>
    ''' The events are instance members. AddHandler on one proxy object subscribes only to that
    ''' object's completions, and a second proxy needs its own subscriptions.
    ''' </summary>
    Public Event UpdateViolationForViolationAlertFlagCompleted As UpdateViolationForViolationAlertFlagCompletedEventHandler
    ''' <summary>
    ''' When an event has several handlers, RaiseEvent calls them one after another in the order
    ''' they were added. If one handler throws, the handlers after it do not run and the exception
    ''' propagates to the code that raised the event.
    ''' </summary>
    Public Event CheckReturnBuyComplianceBuySerialNoCompleted As CheckReturnBuyComplianceBuySerialNoCompletedEventHandler
    ''' <summary>
    ''' Adding the same handler twice makes it run twice per raise. RemoveHandler removes one
    ''' occurrence, and removing a handler that was never added has no effect.
    ''' </summary>
    Public Event DeleteReturnedComplianceBuyViolationCompleted As DeleteReturnedComplianceBuyViolationCompletedEventHandler
    ''' <summary>
    ''' The proxy's event field holds a reference to each subscriber's delegate. A subscriber cannot
    ''' be garbage-collected while the proxy it subscribed to is still reachable, unless it calls
    ''' RemoveHandler first.
    ''' </summary>
    Public Event GetComplianceBuyInvestigatorCompleted As GetComplianceBuyInvestigatorCompletedEventHandler
    ''' <summary>
    ''' Code that declares a proxy variable WithEvents can handle these events with a Handles
    ''' clause, such as Handles svc.GetComplianceBuyInvestigatorCompleted. Assigning a new object to
    ''' that variable moves the Handles subscriptions from the old object to the new one.
    ''' </summary>
    Public Event GetContractPeriodDatesCompleted As GetContractPeriodDatesCompletedEventHandler
    ''' <summary>
    ''' RaiseEvent for these events can only be written inside VendorServices itself. A derived
    ''' class can subscribe to them but cannot raise them directly.
    ''' </summary>
    Public Event NeedToBeReissuedVendorStampsCompleted As NeedToBeReissuedVendorStampsCompletedEventHandler
    ''' <summary>
    ''' Declaring the event with "As" and a delegate type means Visual Basic generates no nested
    ''' delegate type for it. A parameter-list form would instead generate a nested type named after
    ''' the event plus "EventHandler", the same name as the type used here.
    ''' </summary>
    Public Event GetEventsandActivitiesCompleted As GetEventsandActivitiesCompletedEventHandler
    Public Event GetEventByFollowUpActivityCompleted As GetEventByFollowUpActivityCompletedEventHandler
    Public Event GetEventLogSubTabsCompleted As GetEventLogSubTabsCompletedEventHandler
    Public Event GetAllEventsFollowupsCompleted As GetAllEventsFollowupsCompletedEventHandler
    Public Event GetSubTabEventsFollowupsCompleted As GetSubTabEventsFollowupsCompletedEventHandler
    Public Event SaveSubtabEventsFollowupsCompleted As SaveSubtabEventsFollowupsCompletedEventHandler
    Public Event DeleteSubtabEventsFollowupsCompleted As DeleteSubtabEventsFollowupsCompletedEventHandler
    ''' <summary>
    ''' Handler types are distinct per event even where their signatures might match. A delegate
    ''' variable of one handler type cannot be passed to AddHandler for another event, though
    ''' AddressOf to a compatible method works for either.
    ''' </summary>
    Public Event MoveFollowupCompleted As MoveFollowupCompletedEventHandler
    Public Event GetVendorViolationReportDataCompleted As GetVendorViolationReportDataCompletedEventHandler
    Public Event GetCMPsReportDataCompleted As GetCMPsReportDataCompletedEventHandler
    Public Event GetAncestorEventFollowupCompleted As GetAncestorEventFollowupCompletedEventHandler
    Public Event GetFollowupActivitiesForAncestorCompleted As GetFollowupActivitiesForAncestorCompletedEventHandler
    Public Event GetParentChildActivitiesSummaryCompleted As GetParentChildActivitiesSummaryCompletedEventHandler
    Public Event GetVendorCollectionByIDCompleted As GetVendorCollectionByIDCompletedEventHandler
    Public Event SaveVendorCollectionCompleted As SaveVendorCollectionCompletedEventHandler
    Public Event GetRescissionByIDCompleted As GetRescissionByIDCompletedEventHandler
    Public Event SaveRecissionCompleted As SaveRecissionCompletedEventHandler
    ''' <summary>
    ''' A handler attached with AddHandler and a lambda can only be detached later if that same
    ''' delegate instance is kept. RemoveHandler given a fresh lambda, even with identical text,
    ''' matches nothing.
    ''' </summary>
    Public Event GetSavedMonitoringEventsWithUnAssessedViolationsCompleted As GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventHandler
    Public Event GetViolationsAssociatedMonitoringEventsCompleted As GetViolationsAssociatedMonitoringEventsCompletedEventHandler
    Public Event GetMonitoringEventsWithViolationsCompleted As GetMonitoringEventsWithViolationsCompletedEventHandler
    Public Event GetViolationSummaryByClassCompleted As GetViolationSummaryByClassCompletedEventHandler
    Public Event AddVendorFineAssociatedViolationsCompleted As AddVendorFineAssociatedViolationsCompletedEventHandler
    Public Event GetViolationsByFineIDCompleted As GetViolationsByFineIDCompletedEventHandler
    Public Event GetVendorFineByIDCompleted As GetVendorFineByIDCompletedEventHandler
    Public Event SaveVendorFineCompleted As SaveVendorFineCompletedEventHandler
    Public Event GetVendorAverageSalesCompleted As GetVendorAverageSalesCompletedEventHandler
    Public Event GetCivilMoneyPenaltyByIDCompleted As GetCivilMoneyPenaltyByIDCompletedEventHandler
    Public Event SaveCivilMoneyPenaltyCompleted As SaveCivilMoneyPenaltyCompletedEventHandler
    Public Event SaveClaimCompleted As SaveClaimCompletedEventHandler
    Public Event DeleteAndCreateNewActivityCompleted As DeleteAndCreateNewActivityCompletedEventHandler
    Public Event DeleteEventFollowupByActivityIDCompleted As DeleteEventFollowupByActivityIDCompletedEventHandler
    Public Event AddVendorClaimAssociatedViolationsCompleted As AddVendorClaimAssociatedViolationsCompletedEventHandler
    Public Event SaveVendorClaimCompleted As SaveVendorClaimCompletedEventHandler
    Public Event GetViolationsByClaimIDCompleted As GetViolationsByClaimIDCompletedEventHandler
    Public Event GetVendorClaimByIDCompleted As GetVendorClaimByIDCompletedEventHandler
    Public Event GetVendorMonthlyAverageSalesCompleted As GetVendorMonthlyAverageSalesCompletedEventHandler
    Public Event GetEBTComplianceBuyParticipantsCompleted As GetEBTComplianceBuyParticipantsCompletedEventHandler
    Public Event GetComplianceBuyParticipantsCompleted As GetComplianceBuyParticipantsCompletedEventHandler
    Public Event GetComplianceBuyInvestigatorsCompleted As GetComplianceBuyInvestigatorsCompletedEventHandler
    Public Event GetComplianceBuyInvestigatorByIDCompleted As GetComplianceBuyInvestigatorByIDCompletedEventHandler
    Public Event SaveComplianceBuyParticipantsCompleted As SaveComplianceBuyParticipantsCompletedEventHandler
    Public Event SaveComplianceBuyInvestigatorsCompleted As SaveComplianceBuyInvestigatorsCompletedEventHandler
    Public Event SaveOnlyComplianceBuyCompleted As SaveOnlyComplianceBuyCompletedEventHandler
    Public Event GetVendorInvestigationCompleted As GetVendorInvestigationCompletedEventHandler
    Public Event SaveVendorInvestigationCompleted As SaveVendorInvestigationCompletedEventHandler
    Public Event GetComplianceBuyPackagesCompleted As GetComplianceBuyPackagesCompletedEventHandler
    Public Event UpdateComplianceBuyPackagesCompleted As UpdateComplianceBuyPackagesCompletedEventHandler
    Public Event SaveComplianceBuyPackagesCompleted As SaveComplianceBuyPackagesCompletedEventHandler
    Public Event DeleteComplianceBuyPackagesCompleted As DeleteComplianceBuyPackagesCompletedEventHandler
    ''' <summary>
    ''' Handlers run on whatever thread executes RaiseEvent, and they run synchronously. A slow
    ''' handler therefore delays the code that raised the event and any handlers added after it.
    ''' </summary>
    Public Event VendorQuickSearchCompleted As VendorQuickSearchCompletedEventHandler
    Public Event VendorEventReassignCompleted As VendorEventReassignCompletedEventHandler
    Public Event GetFITypesByPeerGroupCompleted As GetFITypesByPeerGroupCompletedEventHandler
    Public Event GetMonitorResourcesCompleted As GetMonitorResourcesCompletedEventHandler
    Public Event SaveMonitorResourcesCompleted As SaveMonitorResourcesCompletedEventHandler
    Public Event DeleteMonitorResourcesCompleted As DeleteMonitorResourcesCompletedEventHandler
    Public Event VendorReportBenefitsRedeemedCompleted As VendorReportBenefitsRedeemedCompletedEventHandler
    Public Event VendorReportPeerGroupPriceOverrideCompleted As VendorReportPeerGroupPriceOverrideCompletedEventHandler
    Public Event VendorReportPeerGroupPricingCompleted As VendorReportPeerGroupPricingCompletedEventHandler
    Public Event SaveLogoCompleted As SaveLogoCompletedEventHandler
    Public Event GetLogoCompleted As GetLogoCompletedEventHandler
    Public Event DeleteLogoCompleted As DeleteLogoCompletedEventHandler
    Public Event GetCommRequestURLCompleted As GetCommRequestURLCompletedEventHandler
    Public Event GetMailMergeFieldsCompleted As GetMailMergeFieldsCompletedEventHandler
    Public Event GetVendorOnlineApplicationParametersCompleted As GetVendorOnlineApplicationParametersCompletedEventHandler
    ''' <summary>
    ''' SetVendorOnlineApplicationParametersCompleted and
    ''' GetVendorOnlineApplicationParametersCompleted on the line above are separate events. A
    ''' handler for the Get does not run when the Set completes.
    ''' </summary>
    Public Event SetVendorOnlineApplicationParametersCompleted As SetVendorOnlineApplicationParametersCompletedEventHandler
    ''' <summary>
    ''' The operation is named just "Search", so its event is "SearchCompleted" and its handler type
    ''' is "SearchCompletedEventHandler". These names are generic enough that a search for them also
    ''' turns up SearchTraining and the SearchFor members.
    ''' </summary>
    Public Event SearchCompleted As SearchCompletedEventHandler
    Public Event GetAllVendorsWithZonesCompleted As GetAllVendorsWithZonesCompletedEventHandler
    Public Event GetSelectedVendorWithZoneCompleted As GetSelectedVendorWithZoneCompletedEventHandler
    Public Event SaveVendorZonesCompleted As SaveVendorZonesCompletedEventHandler
    Public Event GetZonesCompleted As GetZonesCompletedEventHandler
    Public Event DeleteZoneCompleted As DeleteZoneCompletedEventHandler
    Public Event CheckMailMergeFieldsCompleted As CheckMailMergeFieldsCompletedEventHandler
    Public Event GetPriceListDatesCompleted As GetPriceListDatesCompletedEventHandler
    Public Event GetPreviousVendorPriceListsCompleted As GetPreviousVendorPriceListsCompletedEventHandler
    Public Event SubmitEmailJobCompleted As SubmitEmailJobCompletedEventHandler
    Public Event GetRetailItemsCompleted As GetRetailItemsCompletedEventHandler
    Public Event SaveRetailItemsCompleted As SaveRetailItemsCompletedEventHandler
    Public Event GetOwnerCompleted As GetOwnerCompletedEventHandler
    Public Event GetOwnersCompleted As GetOwnersCompletedEventHandler
    Public Event SaveOwnerCompleted As SaveOwnerCompletedEventHandler
    Public Event SaveOwnersCompleted As SaveOwnersCompletedEventHandler
    Public Event DeleteOwnerCompleted As DeleteOwnerCompletedEventHandler
    Public Event GetMailMergeDataCompleted As GetMailMergeDataCompletedEventHandler
    Public Event GetDefaultFoodPackageReportDataCompleted As GetDefaultFoodPackageReportDataCompletedEventHandler
    Public Event DeleteOccurenceCompleted As DeleteOccurenceCompletedEventHandler
    Public Event GetOccurenceAndActivitiesCompleted As GetOccurenceAndActivitiesCompletedEventHandler
    Public Event GetScheduledMonitoringVisitsCompleted As GetScheduledMonitoringVisitsCompletedEventHandler
    ''' <summary>
    ''' This event keeps the "Complaince" spelling of its field. Its handler type is
    ''' GetComplainceBuyFICompletedEventHandler, so both the event name and its type carry that
    ''' spelling.
    ''' </summary>
    Public Event GetComplainceBuyFICompleted As GetComplainceBuyFICompletedEventHandler
    Public Event SaveComplianceBuyFICompleted As SaveComplianceBuyFICompletedEventHandler
    ''' <summary>
    ''' IsServerAvailableCompleted follows the same rules as the other events. No subscriber is
    ''' notified unless it attached a handler before the event was raised, because raising does not
    ''' replay to later subscribers.
    ''' </summary>
    Public Event IsServerAvailableCompleted As IsServerAvailableCompletedEventHandler
    Public Event GetRedemptionVendorsCompleted As GetRedemptionVendorsCompletedEventHandler
    Public Event GetRedemptionDataCompleted As GetRedemptionDataCompletedEventHandler
    Public Event IsRetailItemInUseCompleted As IsRetailItemInUseCompletedEventHandler
    Public Event IsCorporateParentZonesUseCompleted As IsCorporateParentZonesUseCompletedEventHandler
    Public Event GetBaseFoodCategoriesCompleted As GetBaseFoodCategoriesCompletedEventHandler
    Public Event GetDistributionItemsCompleted As GetDistributionItemsCompletedEventHandler
    Public Event CheckLogoCompleted As CheckLogoCompletedEventHandler
    Public Event GetMonitoringEventsCompleted As GetMonitoringEventsCompletedEventHandler
    Public Event GetAllOccurrencesBelowCompleted As GetAllOccurrencesBelowCompletedEventHandler
    Public Event GetValidVendorStampsCompleted As GetValidVendorStampsCompletedEventHandler
    Public Event SaveOnlineProfilesCompleted As SaveOnlineProfilesCompletedEventHandler
    Public Event GetOnlineProfilesCompleted As GetOnlineProfilesCompletedEventHandler
    Public Event GetOnlineProfilesByUsernameCompleted As GetOnlineProfilesByUsernameCompletedEventHandler
    Public Event GetNextPVendorIDCompleted As GetNextPVendorIDCompletedEventHandler
    Public Event SavePVendorCompleted As SavePVendorCompletedEventHandler
    ''' <summary>
    ''' Reflection lists these events under their exact declared case, for example through
    ''' Type.GetEvents. A case-sensitive lookup of "HasAppVendorRecordcompleted" finds nothing, even
    ''' though Visual Basic source accepts that spelling.
    ''' </summary>
    Public Event HasAppVendorRecordCompleted As HasAppVendorRecordCompletedEventHandler
    Public Event TransmitEBTVendorFileCompleted As TransmitEBTVendorFileCompletedEventHandler
    Public Event SaveAbusesNotedCompleted As SaveAbusesNotedCompletedEventHandler
    Public Event GetAbuseCompleted As GetAbuseCompletedEventHandler
    Public Event GetMonitorAreaCompleted As GetMonitorAreaCompletedEventHandler
    Public Event GetMonitorAreaDataCompleted As GetMonitorAreaDataCompletedEventHandler
    Public Event UpdateMonitorAreaDataCompleted As UpdateMonitorAreaDataCompletedEventHandler
    Public Event DeleteMonitorAreaCompleted As DeleteMonitorAreaCompletedEventHandler
    Public Event GetSanctionPointTotalCompleted As GetSanctionPointTotalCompletedEventHandler
    Public Event SaveMonitorAreasCompleted As SaveMonitorAreasCompletedEventHandler
    Public Event GetFoodInstrumentByIDCompleted As GetFoodInstrumentByIDCompletedEventHandler
    Public Event GetFoodInstrumentCompleted As GetFoodInstrumentCompletedEventHandler
    Public Event GetFoodInstrumentForTypeCompleted As GetFoodInstrumentForTypeCompletedEventHandler
    Public Event GetFoodInstrumentSetCompleted As GetFoodInstrumentSetCompletedEventHandler
    Public Event SaveOnlinePriceSurveyResponsesCompleted As SaveOnlinePriceSurveyResponsesCompletedEventHandler
    Public Event SendOnlinePriceSurveyCompleted As SendOnlinePriceSurveyCompletedEventHandler
    Public Event SendOnlineApplicationCompleted As SendOnlineApplicationCompletedEventHandler
    Public Event SendInvitationToApplyOnlineCompleted As SendInvitationToApplyOnlineCompletedEventHandler
    Public Event SaveOnlineApplicationResponsesCompleted As SaveOnlineApplicationResponsesCompletedEventHandler
    Public Event GetVendorSanctionPointsListItemsCompleted As GetVendorSanctionPointsListItemsCompletedEventHandler
    ''' <summary>
    ''' The voucher-batch events follow the field order: get, save, reconciliation, delete-from,
    ''' close, post, billing statement, details save and total updates. Keeping them in that order
    ''' lets a maintainer compare the two lists side by side.
    ''' </summary>
    Public Event GetVoucherBatchCompleted As GetVoucherBatchCompletedEventHandler
    Public Event SaveVoucherBatchCompleted As SaveVoucherBatchCompletedEventHandler
    Public Event GetVoucherReconciliationCompleted As GetVoucherReconciliationCompletedEventHandler
    Public Event DeleteVoucherFromBatchCompleted As DeleteVoucherFromBatchCompletedEventHandler
    Public Event CloseVoucherBatchCompleted As CloseVoucherBatchCompletedEventHandler
    Public Event PostVoucherBatchCompleted As PostVoucherBatchCompletedEventHandler
    Public Event GetVendorBillingStatementDataCompleted As GetVendorBillingStatementDataCompletedEventHandler
    Public Event SaveVoucherDetailsCompleted As SaveVoucherDetailsCompletedEventHandler
    Public Event UpdateVoucherBatchTotalsCompleted As UpdateVoucherBatchTotalsCompletedEventHandler
    Public Event GetVendorListingsCompleted As GetVendorListingsCompletedEventHandler
    Public Event GetTrainingAttendedCompleted As GetTrainingAttendedCompletedEventHandler
    Public Event GetVendorProfileCompleted As GetVendorProfileCompletedEventHandler
    Public Event GetAllVendorsCompleted As GetAllVendorsCompletedEventHandler
    Public Event GetAllVendorNamesCompleted As GetAllVendorNamesCompletedEventHandler
    ''' <summary>
    ''' The underscore in GetAllVendors_Report carries through to the event
    ''' GetAllVendors_ReportCompleted and its hidden backing field
    ''' GetAllVendors_ReportCompletedEvent.
    ''' </summary>
    Public Event GetAllVendors_ReportCompleted As GetAllVendors_ReportCompletedEventHandler
    Public Event GetTipReportListItemsCompleted As GetTipReportListItemsCompletedEventHandler
    Public Event GetVendorsWithNoRedemptionsInLast90DaysCompleted As GetVendorsWithNoRedemptionsInLast90DaysCompletedEventHandler
    Public Event GetVendorWithoutMonitoringVisitReportListItemsCompleted As GetVendorWithoutMonitoringVisitReportListItemsCompletedEventHandler
    Public Event GetVendorNoOnsiteVisitsCompleted As GetVendorNoOnsiteVisitsCompletedEventHandler
    Public Event GetVendorFIDetailCompleted As GetVendorFIDetailCompletedEventHandler
    Public Event GetVendorPendingPriceListCompleted As GetVendorPendingPriceListCompletedEventHandler
    Public Event GetDataSetCompleted As GetDataSetCompletedEventHandler
    Public Event GetStatementCompleted As GetStatementCompletedEventHandler
    Public Event GetVendorScanEventImageCompleted As GetVendorScanEventImageCompletedEventHandler
    Public Event GetVendorImageCompleted As GetVendorImageCompletedEventHandler
    Public Event DeleteVendorImageCompleted As DeleteVendorImageCompletedEventHandler
    Public Event SaveVendorImageAndOccurenceCompleted As SaveVendorImageAndOccurenceCompletedEventHandler
    Public Event SaveVendorImageCompleted As SaveVendorImageCompletedEventHandler
    Public Event GetVendorImagesCompleted As GetVendorImagesCompletedEventHandler
    Public Event GetEBTMARVariablesCompleted As GetEBTMARVariablesCompletedEventHandler
    Public Event SaveEBTMARVariablesCompleted As SaveEBTMARVariablesCompletedEventHandler
    Public Event CalculateEBTMARCompleted As CalculateEBTMARCompletedEventHandler
    Public Event SaveNewMARsCompleted As SaveNewMARsCompletedEventHandler
    Public Event GetMARApprovalsCompleted As GetMARApprovalsCompletedEventHandler
    Public Event SaveMARApprovalsCompleted As SaveMARApprovalsCompletedEventHandler
    Public Event LoadMAROverrideCompleted As LoadMAROverrideCompletedEventHandler
    Public Event GetEBTNotificationCompleted As GetEBTNotificationCompletedEventHandler
    Public Event SaveEBTNotificationCompleted As SaveEBTNotificationCompletedEventHandler
    Public Event GetComplianceBuyParticipantCompleted As GetComplianceBuyParticipantCompletedEventHandler
    ''' <summary>
    ''' GetComplianceBuyFICompleted is distinct from GetComplainceBuyFICompleted, declared earlier.
    ''' The spellings differ in two transposed letters, so a handler must be attached to the one
    ''' whose completion it expects.
    ''' </summary>
    Public Event GetComplianceBuyFICompleted As GetComplianceBuyFICompletedEventHandler
    Public Event GetComplianceBuyParticipantByStateWicCompleted As GetComplianceBuyParticipantByStateWicCompletedEventHandler
    Public Event EmailComplianceBuyDataErrorsCompleted As EmailComplianceBuyDataErrorsCompletedEventHandler
    Public Event GetVendorGeographicAreaModeCompleted As GetVendorGeographicAreaModeCompletedEventHandler
    Public Event SaveVendorGeographicAreaModeCompleted As SaveVendorGeographicAreaModeCompletedEventHandler
    Public Event GetVendorGeographicalAreasCompleted As GetVendorGeographicalAreasCompletedEventHandler
    Public Event SaveVendorGeographicalAreasCompleted As SaveVendorGeographicalAreasCompletedEventHandler
    Public Event GetAllVendorsWithAreasCompleted As GetAllVendorsWithAreasCompletedEventHandler
    Public Event GetSelectedVendorWithAreaCompleted As GetSelectedVendorWithAreaCompletedEventHandler
    Public Event SaveVendorsWithAreasCompleted As SaveVendorsWithAreasCompletedEventHandler
    Public Event GetVendorsForMonitoringCompleted As GetVendorsForMonitoringCompletedEventHandler
    Public Event GetVendorMonitoringResourcesCompleted As GetVendorMonitoringResourcesCompletedEventHandler
    Public Event SaveScheduledMonitoringVisitsCompleted As SaveScheduledMonitoringVisitsCompletedEventHandler
    ''' <summary>
    ''' The doubled word gives this event a hidden backing field named
    ''' SaveMonitoringVisitCompletedCompletedEvent and a handler type ending in
    ''' CompletedCompletedEventHandler. Both must be written out in full wherever they are
    ''' referenced.
    ''' </summary>
    Public Event SaveMonitoringVisitCompletedCompleted As SaveMonitoringVisitCompletedCompletedEventHandler
    Public Event SaveScanDocumentActivityCompleted As SaveScanDocumentActivityCompletedEventHandler
    Public Event GetVendorEventCompleted As GetVendorEventCompletedEventHandler
    Public Event GetInvAuditDatasetForFoodItemExcelExportCompleted As GetInvAuditDatasetForFoodItemExcelExportCompletedEventHandler
    Public Event GetInvAuditDatasetForUPCExcelExportCompleted As GetInvAuditDatasetForUPCExcelExportCompletedEventHandler
    Public Event GetInventoryAuditByEventIDCompleted As GetInventoryAuditByEventIDCompletedEventHandler
    Public Event SaveInventoryAuditAndEventCompleted As SaveInventoryAuditAndEventCompletedEventHandler
    Public Event GetInventoryAuditEntriesCompleted As GetInventoryAuditEntriesCompletedEventHandler
    Public Event GetInvAuditListsCompleted As GetInvAuditListsCompletedEventHandler
    Public Event GetVendorTradeNameCompleted As GetVendorTradeNameCompletedEventHandler
    Public Event GetInventoryAuditFIsCompleted As GetInventoryAuditFIsCompletedEventHandler
    Public Event SaveInventoryAuditCompleted As SaveInventoryAuditCompletedEventHandler
    Public Event SaveEventRelationshipCompleted As SaveEventRelationshipCompletedEventHandler
    Public Event SaveInventoryAuditEntriesCompleted As SaveInventoryAuditEntriesCompletedEventHandler
    Public Event SaveHighRiskCriteriasCompleted As SaveHighRiskCriteriasCompletedEventHandler
    Public Event SaveHighRiskCriteriaVendorManualSetsCompleted As SaveHighRiskCriteriaVendorManualSetsCompletedEventHandler
    Public Event SaveHighRiskAnalysisResultsCompleted As SaveHighRiskAnalysisResultsCompletedEventHandler
    ''' <summary>
    ''' The lower-case "fis" in this event name matches its field. Visual Basic would also accept
    ''' SaveInventoryAuditFIsCompleted for this same event, while reflection lookups would not.
    ''' </summary>
    Public Event SaveInventoryAuditfisCompleted As SaveInventoryAuditfisCompletedEventHandler
    Public Event SaveInventoryAuditInvoicesCompleted As SaveInventoryAuditInvoicesCompletedEventHandler
    Public Event GetInventoryAuditInvoicesCompleted As GetInventoryAuditInvoicesCompletedEventHandler
    Public Event GetInvAudit_ChangeExcludeListCompleted As GetInvAudit_ChangeExcludeListCompletedEventHandler
    Public Event SaveUserSignatureCompleted As SaveUserSignatureCompletedEventHandler
    Public Event GetUserSignatureCompleted As GetUserSignatureCompletedEventHandler
    Public Event GetHasSignatureUserIDsCompleted As GetHasSignatureUserIDsCompletedEventHandler
    Public Event SaveVendorCommunicationCompleted As SaveVendorCommunicationCompletedEventHandler
    Public Event LoadInventoryAuditVisitSummaryCompleted As LoadInventoryAuditVisitSummaryCompletedEventHandler
    Public Event GetInvAudit_ReportCompleted As GetInvAudit_ReportCompletedEventHandler
    Public Event DeleteInvAuditCompleted As DeleteInvAuditCompletedEventHandler
    Public Event LoadInventoryAuditVouchesRedeemedCompleted As LoadInventoryAuditVouchesRedeemedCompletedEventHandler
    Public Event GetVendorFollowupCollectionFromIDCompleted As GetVendorFollowupCollectionFromIDCompletedEventHandler
    Public Event GetPeerGroupAssessmentOptionsCompleted As GetPeerGroupAssessmentOptionsCompletedEventHandler
    Public Event SavePeerGroupAssessmentOptionsCompleted As SavePeerGroupAssessmentOptionsCompletedEventHandler
    Public Event GetPeerGroupMatchingPercentageCompleted As GetPeerGroupMatchingPercentageCompletedEventHandler
    Public Event ReassessPeerGroupsCompleted As ReassessPeerGroupsCompletedEventHandler
    Public Event SavePeerGroupReassessmentsCompleted As SavePeerGroupReassessmentsCompletedEventHandler
    Public Event ReassessImportedPeerGroupsCompleted As ReassessImportedPeerGroupsCompletedEventHandler
    Public Event GetVendorCertificationStepsCompleted As GetVendorCertificationStepsCompletedEventHandler
    Public Event SaveVendorCertificationStepsCompleted As SaveVendorCertificationStepsCompletedEventHandler
    ''' <summary>
    ''' This event name contains "Completed" in the middle and again at the end. A search that
    ''' strips only the trailing "Completed" recovers the stem GetCompletedVendorCertificationSteps
    ''' correctly.
    ''' </summary>
    Public Event GetCompletedVendorCertificationStepsCompleted As GetCompletedVendorCertificationStepsCompletedEventHandler
    Public Event GetCustomActivityCompleted As GetCustomActivityCompletedEventHandler
    Public Event SaveCustomActivityCompleted As SaveCustomActivityCompletedEventHandler
    Public Event GetCostContainmentFoodItemsCompleted As GetCostContainmentFoodItemsCompletedEventHandler
    Public Event SaveCostContainmentDecisionCompleted As SaveCostContainmentDecisionCompletedEventHandler
    Public Event GetCostContainmentSummaryCompleted As GetCostContainmentSummaryCompletedEventHandler
    Public Event GetVendorDataCompleted As GetVendorDataCompletedEventHandler
    Public Event EditVendorCompleted As EditVendorCompletedEventHandler
    Public Event GetProfileOfVendorsDataCompleted As GetProfileOfVendorsDataCompletedEventHandler
    Public Event GetPeerGroupStructureDataCompleted As GetPeerGroupStructureDataCompletedEventHandler
    Public Event GetPathCostContainmentCertificationDataCompleted As GetPathCostContainmentCertificationDataCompletedEventHandler
    Public Event GetAvgPaymenttoVendorDataCompleted As GetAvgPaymenttoVendorDataCompletedEventHandler
    Public Event GetCostNeutralityReportDetailDataCompleted As GetCostNeutralityReportDetailDataCompletedEventHandler
    Public Event GetFoodInstrumentTypeItemDescriptionDataCompleted As GetFoodInstrumentTypeItemDescriptionDataCompletedEventHandler
    Public Event GetQuartersBasisDataCompleted As GetQuartersBasisDataCompletedEventHandler
    Public Event GetPathCostNeutralityDataCompleted As GetPathCostNeutralityDataCompletedEventHandler
    Public Event DeleteVendorEventSNAPCompleted As DeleteVendorEventSNAPCompletedEventHandler
    Public Event GetVendorEventSNAPCompleted As GetVendorEventSNAPCompletedEventHandler
    Public Event SaveVendorEventSNAPCompleted As SaveVendorEventSNAPCompletedEventHandler
    Public Event SaveViolationClassificationCompleted As SaveViolationClassificationCompletedEventHandler
    Public Event GetViolationClassificationCompleted As GetViolationClassificationCompletedEventHandler
    Public Event DeleteViolationClassificationCompleted As DeleteViolationClassificationCompletedEventHandler
    Public Event GetViolationClassificationItemsCompleted As GetViolationClassificationItemsCompletedEventHandler
    Public Event GetViolationTypesCompleted As GetViolationTypesCompletedEventHandler
    Public Event SaveViolationTypesCompleted As SaveViolationTypesCompletedEventHandler
    ''' <summary>
    ''' ViolationIsAssignedCompleted starts with a noun. Its handler type is
    ''' ViolationIsAssignedCompletedEventHandler, formed by the same rule as the other handler
    ''' types.
    ''' </summary>
    Public Event ViolationIsAssignedCompleted As ViolationIsAssignedCompletedEventHandler
    Public Event GetMaxViolationTypeCompleted As GetMaxViolationTypeCompletedEventHandler
    Public Event GetViolationAlertbyVendorIdCompleted As GetViolationAlertbyVendorIdCompletedEventHandler
    Public Event SaveFirstDenialLetterReturnedCompleted As SaveFirstDenialLetterReturnedCompletedEventHandler
    Public Event GetApplicationReceivedCompleted As GetApplicationReceivedCompletedEventHandler
    Public Event GetActionDatesCompleted As GetActionDatesCompletedEventHandler
    Public Event SaveActionDatesCompleted As SaveActionDatesCompletedEventHandler
    Public Event GetSignaturePageCompleted As GetSignaturePageCompletedEventHandler
    Public Event SaveSignaturePageCompleted As SaveSignaturePageCompletedEventHandler
    Public Event GetDenialCompleted As GetDenialCompletedEventHandler
    Public Event SaveDenialCompleted As SaveDenialCompletedEventHandler
    ''' <summary>
    ''' SaveApplicationWizardCompleted has no Get counterpart among the events, just as its field
    ''' has none. The event list does not require every Save to have a matching Get.
    ''' </summary>
    Public Event SaveApplicationWizardCompleted As SaveApplicationWizardCompletedEventHandler
    Public Event GetHearingCompleted As GetHearingCompletedEventHandler
    Public Event SaveHearingEventCompleted As SaveHearingEventCompletedEventHandler
    Public Event SaveHearingFollowupCompleted As SaveHearingFollowupCompletedEventHandler
    Public Event GetAppealCompleted As GetAppealCompletedEventHandler
    Public Event GetApplicationSurveysCompleted As GetApplicationSurveysCompletedEventHandler
    Public Event GetFinalDispositionCompleted As GetFinalDispositionCompletedEventHandler
    Public Event SaveAppealCompleted As SaveAppealCompletedEventHandler
    Public Event SaveFinalDispositionCompleted As SaveFinalDispositionCompletedEventHandler
    Public Event GetTelephoneCallCompleted As GetTelephoneCallCompletedEventHandler
    Public Event SaveTelephoneCallFollowupCompleted As SaveTelephoneCallFollowupCompletedEventHandler
    Public Event SaveTelephoneCallEventCompleted As SaveTelephoneCallEventCompletedEventHandler
    Public Event GetTermDisqualificationCompleted As GetTermDisqualificationCompletedEventHandler
    Public Event GetFollowupRelationshipsCompleted As GetFollowupRelationshipsCompletedEventHandler
    Public Event SaveCorporateParentCompleted As SaveCorporateParentCompletedEventHandler
    Public Event SaveWholesalerCompleted As SaveWholesalerCompletedEventHandler
    Public Event GetMonitoringVisitCompleted As GetMonitoringVisitCompletedEventHandler
    Public Event SaveMonitoringVisitEventCompleted As SaveMonitoringVisitEventCompletedEventHandler
    Public Event SaveMonitoringVisitFollowupCompleted As SaveMonitoringVisitFollowupCompletedEventHandler
    Public Event GetCorporateParentCompleted As GetCorporateParentCompletedEventHandler
    Public Event GetCorporateParentsByHeadquartersIDCompleted As GetCorporateParentsByHeadquartersIDCompletedEventHandler
    ''' <summary>
    ''' These events are ordinary Visual Basic events, not custom events. They keep their
    ''' subscribers in their own hidden fields and do not use the Events list that
    ''' System.ComponentModel.Component provides to derived classes.
    ''' </summary>
    Public Event GetWholesalerCompleted As GetWholesalerCompletedEventHandler
    Public Event GetLatestMonitoringVisitCompleted As GetLatestMonitoringVisitCompletedEventHandler
    Public Event GetProbationCompleted As GetProbationCompletedEventHandler
    Public Event SaveProbationCompleted As SaveProbationCompletedEventHandler
    Public Event GetFoodBasketItemsCompleted As GetFoodBasketItemsCompletedEventHandler
    Public Event RecalculatePeerPriceCompleted As RecalculatePeerPriceCompletedEventHandler
    Public Event RecalculateAllPeerPricesCompleted As RecalculateAllPeerPricesCompletedEventHandler
    Public Event AddMissingMarValuesCompleted As AddMissingMarValuesCompletedEventHandler
    Public Event GetMissingIntialMarCategoriesCompleted As GetMissingIntialMarCategoriesCompletedEventHandler
    ''' <summary>
    ''' The underscore-containing InvAudit events keep the underscore. Their handler types, such as
    ''' GetInvAudit_RedeemedFoodsCompletedEventHandler, keep it too.
    ''' </summary>
    Public Event GetInvAudit_RedeemedFoodsCompleted As GetInvAudit_RedeemedFoodsCompletedEventHandler
    Public Event GetInvAudit_RedeemedFoodInstsCompleted As GetInvAudit_RedeemedFoodInstsCompletedEventHandler
    Public Event GetInvAudit_ReceivedFoodsByUPCCompleted As GetInvAudit_ReceivedFoodsByUPCCompletedEventHandler
    Public Event SavePeerGroupCompleted As SavePeerGroupCompletedEventHandler
    Public Event SavePeerGroupFoodItemCompleted As SavePeerGroupFoodItemCompletedEventHandler
    Public Event GetStoreTypesCompleted As GetStoreTypesCompletedEventHandler
    Public Event SaveStoreTypeCompleted As SaveStoreTypeCompletedEventHandler
    Public Event DeleteStoreTypeCompleted As DeleteStoreTypeCompletedEventHandler
    Public Event GetOtherWicProgramsCompleted As GetOtherWicProgramsCompletedEventHandler
    Public Event GetOtherQuestionsCompleted As GetOtherQuestionsCompletedEventHandler
    Public Event GetAppOtherQuestionsCompleted As GetAppOtherQuestionsCompletedEventHandler
    Public Event SaveOtherWicProgramCompleted As SaveOtherWicProgramCompletedEventHandler
    Public Event DeleteOtherWicProgramCompleted As DeleteOtherWicProgramCompletedEventHandler
    Public Event DeleteWholesalerCompleted As DeleteWholesalerCompletedEventHandler
    Public Event GetBankingPriceInfoCompleted As GetBankingPriceInfoCompletedEventHandler
    Public Event GetBankingVendorFileItemsCompleted As GetBankingVendorFileItemsCompletedEventHandler
    Public Event GetBankingNewFIIssuanceInfoCompleted As GetBankingNewFIIssuanceInfoCompletedEventHandler
    Public Event GetItemPurchaseSizesCompleted As GetItemPurchaseSizesCompletedEventHandler
    Public Event DeleteFoodDistributionItemCompleted As DeleteFoodDistributionItemCompletedEventHandler
    Public Event SaveFoodDistributionItemCompleted As SaveFoodDistributionItemCompletedEventHandler
    Public Event GetFoodCheckBundleCompleted As GetFoodCheckBundleCompletedEventHandler
    Public Event SaveFoodCheckBundleCompleted As SaveFoodCheckBundleCompletedEventHandler
    Public Event DeleteReturnedCheckBundleCompleted As DeleteReturnedCheckBundleCompletedEventHandler
    Public Event DeletePartnershipOwnerCompleted As DeletePartnershipOwnerCompletedEventHandler
    Public Event DeleteCorporateParentCompleted As DeleteCorporateParentCompletedEventHandler
    Public Event GetOutstandingApplicaitonListItemsCompleted As GetOutstandingApplicaitonListItemsCompletedEventHandler
    Public Event GetVendorComplaintReportListItemsCompleted As GetVendorComplaintReportListItemsCompletedEventHandler
    Public Event GetVendorMonitoringReportListItemsCompleted As GetVendorMonitoringReportListItemsCompletedEventHandler
    Public Event GetAllUPCsWithDICompleted As GetAllUPCsWithDICompletedEventHandler
    Public Event GetVendorViolationPointsListItemsCompleted As GetVendorViolationPointsListItemsCompletedEventHandler
    Public Event GetCorporateStoresCompleted As GetCorporateStoresCompletedEventHandler
    ''' <summary>
    ''' GetRedemptionHistoryCompleted here and GetRedemptionHistory1Completed later are different
    ''' events. Attaching a handler to one gives no notification for the other.
    ''' </summary>
    Public Event GetRedemptionHistoryCompleted As GetRedemptionHistoryCompletedEventHandler
    Public Event GetTrainingHistoryCompleted As GetTrainingHistoryCompletedEventHandler
    Public Event GetHighRiskReportListItemsCompleted As GetHighRiskReportListItemsCompletedEventHandler
    Public Event GetStateRegistrationListItemsCompleted As GetStateRegistrationListItemsCompletedEventHandler
    Public Event GetAuthorizedVendorsCompleted As GetAuthorizedVendorsCompletedEventHandler
    Public Event GetTerminatedVendorsCompleted As GetTerminatedVendorsCompletedEventHandler
    Public Event GetViolationSummaryListItemsCompleted As GetViolationSummaryListItemsCompletedEventHandler
    Public Event GetAnnualTrainingRosterItemsCompleted As GetAnnualTrainingRosterItemsCompletedEventHandler
    Public Event GetVendorByCountyCompleted As GetVendorByCountyCompletedEventHandler
    Public Event GetVendorsByCountyListItemsCompleted As GetVendorsByCountyListItemsCompletedEventHandler
    Public Event GetRoutineMonitoringReportListItemsCompleted As GetRoutineMonitoringReportListItemsCompletedEventHandler
    Public Event GetCorporateVendorsCompleted As GetCorporateVendorsCompletedEventHandler
    Public Event SaveComplianceBuyFollowupCompleted As SaveComplianceBuyFollowupCompletedEventHandler
    Public Event SaveComplianceBuyFollowupNodeCompleted As SaveComplianceBuyFollowupNodeCompletedEventHandler
    ''' <summary>
    ''' VoidComplianceBuyCompleted and VoidEBTComplianceBuyCompleted are raised independently. Code
    ''' waiting for both must handle each event.
    ''' </summary>
    Public Event VoidComplianceBuyCompleted As VoidComplianceBuyCompletedEventHandler
    Public Event VoidEBTComplianceBuyCompleted As VoidEBTComplianceBuyCompletedEventHandler
    Public Event HasUnvoidedChecksCompleted As HasUnvoidedChecksCompletedEventHandler
    Public Event GetVendorRankingInfoCompleted As GetVendorRankingInfoCompletedEventHandler
    Public Event LoadVendorRankingOfChecksRedeemedCompleted As LoadVendorRankingOfChecksRedeemedCompletedEventHandler
    Public Event GetHighCostVendorSummaryByVendorReportDataCompleted As GetHighCostVendorSummaryByVendorReportDataCompletedEventHandler
    Public Event GetFoodDistributionItemsPricesReportDataCompleted As GetFoodDistributionItemsPricesReportDataCompletedEventHandler
    Public Event GetVendorErrorAnalysisReportDataCompleted As GetVendorErrorAnalysisReportDataCompletedEventHandler
    Public Event GetSmallVolumeVendorReportDataCompleted As GetSmallVolumeVendorReportDataCompletedEventHandler
    Public Event GetEstablishVendorPeerGroupsReportDataCompleted As GetEstablishVendorPeerGroupsReportDataCompletedEventHandler
    Public Event GetVendorSummaryByPeerReportDataCompleted As GetVendorSummaryByPeerReportDataCompletedEventHandler
    Public Event GetOverchargesReportDataCompleted As GetOverchargesReportDataCompletedEventHandler
    ''' <summary>
    ''' VendorsWithNoActivityReportDataCompleted begins without a verb, so a search for events
    ''' starting with "Get" misses it.
    ''' </summary>
    Public Event VendorsWithNoActivityReportDataCompleted As VendorsWithNoActivityReportDataCompletedEventHandler
    Public Event GetFIRedeemed5DollarMaxReportDataCompleted As GetFIRedeemed5DollarMaxReportDataCompletedEventHandler
    Public Event GetFIRedeemed85PercentMaxReportDataCompleted As GetFIRedeemed85PercentMaxReportDataCompletedEventHandler
    Public Event GetVendorAvgMorePeerGroupAvgReportDataCompleted As GetVendorAvgMorePeerGroupAvgReportDataCompletedEventHandler
    Public Event GetVendorActivitySummaryReportDataCompleted As GetVendorActivitySummaryReportDataCompletedEventHandler
    ''' <summary>
    ''' The handler type for this event has 74 characters: the 53-character stem plus the
    ''' 21-character "CompletedEventHandler". The hidden backing field, with its 5-character "Event"
    ''' suffix, has 67.
    ''' </summary>
    Public Event GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompleted As GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEventHandler
    Public Event RandomFITypeSampleReportDataCompleted As RandomFITypeSampleReportDataCompletedEventHandler
    Public Event GetHighCostFoodInstrumentsReportDataCompleted As GetHighCostFoodInstrumentsReportDataCompletedEventHandler
    Public Event GetLargeNumberFIRedeemedOutsideAreaReportDataCompleted As GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEventHandler
    Public Event GetRedeemptionChangeCompleted As GetRedeemptionChangeCompletedEventHandler
    Public Event GetLowVarianceVendorSummaryReportDataCompleted As GetLowVarianceVendorSummaryReportDataCompletedEventHandler
    Public Event SaveVQSResponseCompleted As SaveVQSResponseCompletedEventHandler
    Public Event SaveVQSResponsesCompleted As SaveVQSResponsesCompletedEventHandler
    Public Event SaveVQSMapCompleted As SaveVQSMapCompletedEventHandler
    Public Event SaveVQSMapsCompleted As SaveVQSMapsCompletedEventHandler
    Public Event GetPrepaymentEditCostSavingReportDataCompleted As GetPrepaymentEditCostSavingReportDataCompletedEventHandler
    Public Event GetVendorParticipantRatiosCompleted As GetVendorParticipantRatiosCompletedEventHandler
    Public Event GetStampIssuanceFileListItemsCompleted As GetStampIssuanceFileListItemsCompletedEventHandler
    Public Event GetAveActualPriceComparisonListItemsCompleted As GetAveActualPriceComparisonListItemsCompletedEventHandler
    Public Event GetHighCostVendorSummaryByFITypeReportDataCompleted As GetHighCostVendorSummaryByFITypeReportDataCompletedEventHandler
    Public Event GetVendorPeerGroupPriceListsCompleted As GetVendorPeerGroupPriceListsCompletedEventHandler
    Public Event GetComplaintTypesCompleted As GetComplaintTypesCompletedEventHandler
    Public Event SaveComplaintTypeCompleted As SaveComplaintTypeCompletedEventHandler
    Public Event GetViolationsCompleted As GetViolationsCompletedEventHandler
    Public Event GetViolationsByAreaCompleted As GetViolationsByAreaCompletedEventHandler
    Public Event GetAbusesCompleted As GetAbusesCompletedEventHandler
    Public Event GetViolationsForVendorCompleted As GetViolationsForVendorCompletedEventHandler
    ''' <summary>
    ''' The SearchFor events keep the order of their fields. SearchForVoucherBatchesCompleted and
    ''' SearchForVoucherBatchVouchersCompleted share a prefix but are separate events.
    ''' </summary>
    Public Event SearchForVoucherBatchesCompleted As SearchForVoucherBatchesCompletedEventHandler
    Public Event GetVoucherReconciliationRejectionsCompleted As GetVoucherReconciliationRejectionsCompletedEventHandler
    Public Event SearchForVoucherDetailCompleted As SearchForVoucherDetailCompletedEventHandler
    Public Event SearchForVoucherReconciliationViewItemsCompleted As SearchForVoucherReconciliationViewItemsCompletedEventHandler
    Public Event SearchForVoucherBatchVouchersCompleted As SearchForVoucherBatchVouchersCompletedEventHandler
    Public Event SearchForVoucherReconciliationsCompleted As SearchForVoucherReconciliationsCompletedEventHandler
    Public Event GetFAEventActionDatesCompleted As GetFAEventActionDatesCompletedEventHandler
    Public Event GetPeerGroupsCompleted As GetPeerGroupsCompletedEventHandler
    Public Event GetCorporateParentsCompleted As GetCorporateParentsCompletedEventHandler
    Public Event GetCorporateParentsDataTableCompleted As GetCorporateParentsDataTableCompletedEventHandler
    Public Event GetCorporateParentsForVendorCompleted As GetCorporateParentsForVendorCompletedEventHandler
    Public Event GetHighRiskCriteriasCompleted As GetHighRiskCriteriasCompletedEventHandler
    Public Event GetHighRiskFiscalYearsCompleted As GetHighRiskFiscalYearsCompletedEventHandler
    Public Event GetTipVendorInvestigationCompleted As GetTipVendorInvestigationCompletedEventHandler
    Public Event GetHighRiskFiscalYearCriteriaCompleted As GetHighRiskFiscalYearCriteriaCompletedEventHandler
    Public Event GetTipAnalysisCriteriaCompleted As GetTipAnalysisCriteriaCompletedEventHandler
    Public Event GetSavedHighRiskValuesCompleted As GetSavedHighRiskValuesCompletedEventHandler
    Public Event GetHighRiskValuesCompleted As GetHighRiskValuesCompletedEventHandler
    Public Event GetHighRiskCriteriaVendorManualSetsCompleted As GetHighRiskCriteriaVendorManualSetsCompletedEventHandler
    Public Event GetEducationalBuyCompleted As GetEducationalBuyCompletedEventHandler
    Public Event SaveEducationalBuyFollowupCompleted As SaveEducationalBuyFollowupCompletedEventHandler
    Public Event SaveEducationalBuyEventCompleted As SaveEducationalBuyEventCompletedEventHandler
    Public Event GetMonitorResourcesByFeatureCompleted As GetMonitorResourcesByFeatureCompletedEventHandler
    Public Event GetClosingFollowupActivityCompleted As GetClosingFollowupActivityCompletedEventHandler
    Public Event SaveClosingFollowupActivityCompleted As SaveClosingFollowupActivityCompletedEventHandler
    Public Event GetRedeemedFoodInstrumentsByVendorCompleted As GetRedeemedFoodInstrumentsByVendorCompletedEventHandler
    Public Event GetVendorEventsCompleted As GetVendorEventsCompletedEventHandler
    ''' <summary>
    ''' GetVendorsCompleted is a prefix of GetVendorsForComboBoxCompleted and of the
    ''' enrolled-and-terminated variant. Handles clauses and AddHandler bind by whole name, so the
    ''' prefix overlap does not matter at run time.
    ''' </summary>
    Public Event GetVendorsCompleted As GetVendorsCompletedEventHandler
    Public Event GetVendorsForComboBoxCompleted As GetVendorsForComboBoxCompletedEventHandler
    Public Event GetVendorsForComboBoxEnrolledAndTerminatedCompleted As GetVendorsForComboBoxEnrolledAndTerminatedCompletedEventHandler
    Public Event GetFollowupActivityCompleted As GetFollowupActivityCompletedEventHandler
    Public Event DeleteEventFollowupCompleted As DeleteEventFollowupCompletedEventHandler
    Public Event GetEventCompleted As GetEventCompletedEventHandler
    Public Event GetVendorStampCompleted As GetVendorStampCompletedEventHandler
    Public Event GetAvailableWicProgramsCompleted As GetAvailableWicProgramsCompletedEventHandler
    Public Event GetWholesalersCompleted As GetWholesalersCompletedEventHandler
    Public Event GetWholesalerTypesForWholesalerCompleted As GetWholesalerTypesForWholesalerCompletedEventHandler
    Public Event GetWholesalerTypesCompleted As GetWholesalerTypesCompletedEventHandler
    Public Event GetVendorsForWholesalerByTypeCompleted As GetVendorsForWholesalerByTypeCompletedEventHandler
    Public Event GetVendorInfoCompleted As GetVendorInfoCompletedEventHandler
    Public Event GetAppWizardVendorInfoCompleted As GetAppWizardVendorInfoCompletedEventHandler
    Public Event GetVendorFiscalYearsCompleted As GetVendorFiscalYearsCompletedEventHandler
    ''' <summary>
    ''' The trailing "1" is part of this event's name and of its handler type,
    ''' GetRedemptionHistory1CompletedEventHandler. Removing the digit would clash with
    ''' GetRedemptionHistoryCompleted declared earlier.
    ''' </summary>
    Public Event GetRedemptionHistory1Completed As GetRedemptionHistory1CompletedEventHandler
    Public Event SaveVendorInfoCompleted As SaveVendorInfoCompletedEventHandler
    Public Event GetOtherWicProgramsServedCompleted As GetOtherWicProgramsServedCompletedEventHandler
    Public Event SaveEventCompleted As SaveEventCompletedEventHandler
    Public Event SaveFollowupActivityCompleted As SaveFollowupActivityCompletedEventHandler
    Public Event SaveOccurenceCompleted As SaveOccurenceCompletedEventHandler
    Public Event GetVendorClinicAssociationCompleted As GetVendorClinicAssociationCompletedEventHandler
    Public Event GetVendorPriceListsCompleted As GetVendorPriceListsCompletedEventHandler
    Public Event GetVendorUpcPriceListsCompleted As GetVendorUpcPriceListsCompletedEventHandler
    Public Event SaveVendorPriceCompleted As SaveVendorPriceCompletedEventHandler
    Public Event SaveNewPriceListCompleted As SaveNewPriceListCompletedEventHandler
    Public Event GetReinstateCompleted As GetReinstateCompletedEventHandler
    Public Event SaveReinstateCompleted As SaveReinstateCompletedEventHandler
    Public Event SaveWaitingListCompleted As SaveWaitingListCompletedEventHandler
    Public Event GetVendorAgenciesCompleted As GetVendorAgenciesCompletedEventHandler
    ''' <summary>
    ''' The issue, replace and terminate stamp events are raised independently of the Get lookups
    ''' that follow. A subscriber to IssueVendorStampCompleted hears nothing from
    ''' GetStampIssuanceCompleted.
    ''' </summary>
    Public Event IssueVendorStampCompleted As IssueVendorStampCompletedEventHandler
    Public Event ReplaceVendorStampCompleted As ReplaceVendorStampCompletedEventHandler
    Public Event TerminateVendorStampCompleted As TerminateVendorStampCompletedEventHandler
    Public Event GetStampIssuanceCompleted As GetStampIssuanceCompletedEventHandler
    Public Event GetStampReplacementCompleted As GetStampReplacementCompletedEventHandler
    Public Event GetStampTerminationCompleted As GetStampTerminationCompletedEventHandler
    Public Event GetVendorStampsCompleted As GetVendorStampsCompletedEventHandler
    Public Event GetAllVendorStampsCompleted As GetAllVendorStampsCompletedEventHandler
    Public Event CreateApplicantCompleted As CreateApplicantCompletedEventHandler
    Public Event LogApplicantCompleted As LogApplicantCompletedEventHandler
    Public Event SendLettersCompleted As SendLettersCompletedEventHandler
    Public Event GetVendorLetterTypeCompleted As GetVendorLetterTypeCompletedEventHandler
    Public Event GetVendorLetterTypesCompleted As GetVendorLetterTypesCompletedEventHandler
    Public Event SaveVendorNoteCompleted As SaveVendorNoteCompletedEventHandler
    Public Event DeleteVendorNoteCompleted As DeleteVendorNoteCompletedEventHandler
    Public Event GetOtherOwnershipStructuresCompleted As GetOtherOwnershipStructuresCompletedEventHandler
    Public Event SearchTrainingCompleted As SearchTrainingCompletedEventHandler
    Public Event GetFoodInstrumentTypesCompleted As GetFoodInstrumentTypesCompletedEventHandler
    Public Event GetFoodInstrumentTypeFoodItemsCompleted As GetFoodInstrumentTypeFoodItemsCompletedEventHandler
    Public Event GetFoodInstrumentTypeFoodItemsSetCompleted As GetFoodInstrumentTypeFoodItemsSetCompletedEventHandler
    Public Event GetVendorsWithInvAuditsCompleted As GetVendorsWithInvAuditsCompletedEventHandler
    Public Event GetVendorInvAuditDatesCompleted As GetVendorInvAuditDatesCompletedEventHandler
    Public Event GetVendorInvAuditsCompleted As GetVendorInvAuditsCompletedEventHandler
    Public Event SaveFoodInstrumentTypeCompleted As SaveFoodInstrumentTypeCompletedEventHandler
    ''' <summary>
    ''' SaveScheduledTrainingCompleted and SaveScheduledTraining1Completed sit together here.
    ''' SaveScheduledTraining2Completed appears later in the list, in the same position as its
    ''' field.
    ''' </summary>
    Public Event SaveScheduledTrainingCompleted As SaveScheduledTrainingCompletedEventHandler
    Public Event SaveScheduledTraining1Completed As SaveScheduledTraining1CompletedEventHandler
    Public Event GetTrainingScheduledListItemsCompleted As GetTrainingScheduledListItemsCompletedEventHandler
    Public Event GetTrainingScheduledCompleted As GetTrainingScheduledCompletedEventHandler
    Public Event GetTrainingScheduledByEventIDCompleted As GetTrainingScheduledByEventIDCompletedEventHandler
    Public Event GetTermDisqualificationsCompleted As GetTermDisqualificationsCompletedEventHandler
    Public Event GetComplianceBuyCompleted As GetComplianceBuyCompletedEventHandler
    Public Event GetComplianceBuyListCompleted As GetComplianceBuyListCompletedEventHandler
    Public Event GetReturnedComplianceBuyCompleted As GetReturnedComplianceBuyCompletedEventHandler
    Public Event GetReturnedFIByComplianceBuyReturnedIdCompleted As GetReturnedFIByComplianceBuyReturnedIdCompletedEventHandler
    Public Event GetReturnedComplianceBuyChecksBySerialNoCompleted As GetReturnedComplianceBuyChecksBySerialNoCompletedEventHandler
    Public Event GetParticipantIdCompleted As GetParticipantIdCompletedEventHandler
    Public Event GetMinimumVendorIDLengthCompleted As GetMinimumVendorIDLengthCompletedEventHandler
    Public Event SaveComplianceBuyCompleted As SaveComplianceBuyCompletedEventHandler
    Public Event SaveEBTComplianceBuyParticipantCompleted As SaveEBTComplianceBuyParticipantCompletedEventHandler
    Public Event SaveComplianceBuyListCompleted As SaveComplianceBuyListCompletedEventHandler
    Public Event SaveReturnedComplianceBuyCompleted As SaveReturnedComplianceBuyCompletedEventHandler
    ''' <summary>
    ''' SaveTrainingAttendedCompleted and SaveTrainingAttended1Completed, declared near the end, are
    ''' separate events. Each has its own handler type that repeats its own name.
    ''' </summary>
    Public Event SaveTrainingAttendedCompleted As SaveTrainingAttendedCompletedEventHandler
    ''' <summary>
    ''' SaveScheduledTraining2Completed follows SaveTrainingAttendedCompleted here just as the
    ''' fields do. Moving it next to its "1" sibling would break the side-by-side order of the two
    ''' lists.
    ''' </summary>
    Public Event SaveScheduledTraining2Completed As SaveScheduledTraining2CompletedEventHandler
    Public Event SaveSpecialTrainingCompleted As SaveSpecialTrainingCompletedEventHandler
    Public Event GetViolationCompleted As GetViolationCompletedEventHandler
    Public Event SaveViolationsCompleted As SaveViolationsCompletedEventHandler
    Public Event SaveViolationCompleted As SaveViolationCompletedEventHandler
    Public Event SaveSanctionEventCompleted As SaveSanctionEventCompletedEventHandler
    Public Event SaveSanctionFollowupCompleted As SaveSanctionFollowupCompletedEventHandler
    Public Event GetSanctionCompleted As GetSanctionCompletedEventHandler
    Public Event SaveFineCompleted As SaveFineCompletedEventHandler
    Public Event GetFineCompleted As GetFineCompletedEventHandler
    Public Event SaveComplaintCompleted As SaveComplaintCompletedEventHandler
    Public Event GetComplaintCompleted As GetComplaintCompletedEventHandler
    Public Event SaveResolvedComplaintCompleted As SaveResolvedComplaintCompletedEventHandler
    Public Event GetResolvedComplaintCompleted As GetResolvedComplaintCompletedEventHandler
    Public Event SaveCorrectiveActionCompleted As SaveCorrectiveActionCompletedEventHandler
    Public Event GetCorrectiveActionCompleted As GetCorrectiveActionCompletedEventHandler
    Public Event GetCorrectiveActionPlanCompleted As GetCorrectiveActionPlanCompletedEventHandler
    Public Event SaveCorrectiveActionPlanCompleted As SaveCorrectiveActionPlanCompletedEventHandler
    Public Event SaveTermDisqualificationEventCompleted As SaveTermDisqualificationEventCompletedEventHandler
    Public Event SaveVendorTerminationFollowupActivityCompleted As SaveVendorTerminationFollowupActivityCompletedEventHandler
    Public Event SaveTermDisqualificationFollowupCompleted As SaveTermDisqualificationFollowupCompletedEventHandler
    Public Event SaveStampReturnedCompleted As SaveStampReturnedCompletedEventHandler
    Public Event GetStampReturnedCompleted As GetStampReturnedCompletedEventHandler
    Public Event GetSpecialTrainingCompleted As GetSpecialTrainingCompletedEventHandler
    Public Event HasScheduledTrainingCompleted As HasScheduledTrainingCompletedEventHandler
    ''' <summary>
    ''' The "1" in SaveTrainingAttended1Completed is part of the name. Visual Basic would report a
    ''' duplicate if the digit were dropped, because SaveTrainingAttendedCompleted already exists.
    ''' </summary>
    Public Event SaveTrainingAttended1Completed As SaveTrainingAttended1CompletedEventHandler
    Public Event SaveOtherOwnershipStructureCompleted As SaveOtherOwnershipStructureCompletedEventHandler
    ''' <summary>
    ''' GetVendor is a prefix of many stems, such as GetVendorData, GetVendorEvent and
    ''' GetVendorInfo. A text search for GetVendorCompleted matches this event and its handler type,
    ''' while a search for GetVendor alone matches dozens of members.
    ''' </summary>
    Public Event GetVendorCompleted As GetVendorCompletedEventHandler
    Public Event GetLetterCompleted As GetLetterCompletedEventHandler
    ''' <summary>
    ''' "First" and "Second" are whole words inside these stems, unlike the numeric suffixes on
    ''' names such as SaveTrainingAttended1. GetFirstDenialLetterReturnedCompleted and
    ''' SaveFirstDenialLetterReturnedCompleted therefore share the stem FirstDenialLetterReturned
    ''' after their verbs.
    ''' </summary>
    Public Event GetFirstDenialLetterReturnedCompleted As GetFirstDenialLetterReturnedCompletedEventHandler
    Public Event GetSecondDenialLetterReturnedCompleted As GetSecondDenialLetterReturnedCompletedEventHandler
    ''' <summary>
    ''' SaveSecondDenialLetterReturnedCompleted and GetSecondDenialLetterReturnedCompleted differ
    ''' only in the verb. Each has its own hidden backing field, so subscribing to one never
    ''' delivers the other's completion.
    ''' </summary>
    Public Event SaveSecondDenialLetterReturnedCompleted As SaveSecondDenialLetterReturnedCompletedEventHandler

  End Class

End Namespace
