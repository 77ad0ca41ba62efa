' Declares the per-operation state of a SOAP-over-HTTP client class for a food-instrument web
' service, which inherits its request handling from SoapHttpClientProtocol. For each remote
' operation there is a private SendOrPostCallback field with the suffix OperationCompleted and, in
' the same order, a public event with the suffix Completed, typed by its own handler delegate. The
' pairing is by name only, and the compiler does not link a field to its event. Every field starts
' as Nothing and the Boolean flag starts as False on each new instance. Option Strict Off permits
' late binding and implicit narrowing conversions, while Option Explicit On still requires every
' variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FoodInstrumentServiceSoap", [Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Partial Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field holds a SendOrPostCallback, the delegate type that
        ''' SynchronizationContext.Post takes. Whatever it points to runs through the context it is
        ''' posted to, which on a UI context means the UI thread. There is one field per service
        ''' operation, so completions of different operations never share a callback. Two concurrent
        ''' calls to the same operation on one instance do share the field.
        ''' </summary>
        Private SaveFoodItemLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every callback field here is an instance field. Each new client object begins with its
        ''' own copy set to Nothing, and assigning it on one object leaves every other object's copy
        ''' unchanged.
        ''' </summary>
        Private SaveBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The get and the save of base food category limits are declared as two operations with
        ''' two fields. A caller interested in both needs a handler on each of the two matching
        ''' events.
        ''' </summary>
        Private GetBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A SendOrPostCallback takes one Object argument and returns nothing. Any per-call data
        ''' passed through it arrives typed as Object and has to be cast back to its real type, for
        ''' example with DirectCast, before use.
        ''' </summary>
        Private SaveRiskFactorAssociationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Being Private, the field cannot be read or set from outside this class, not even by a
        ''' subclass. Renaming or removing it touches only references inside the class itself.
        ''' </summary>
        Private GetRiskFactorAssociationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SystemAdded variant has its own field and event, apart from
        ''' GetRiskFactorAssociations. Code needing both results handles both events.
        ''' </summary>
        Private GetRiskFactorAssociationsSystemAddedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Base food category limits appear under four distinct names: GetBaseFoodCategoryLimits,
        ''' GetValidBaseFoodCategoryLimits, GetBaseCatLimitInfo and GetMaximumBaseFoodLimit. Each
        ''' has its own field, so choosing the wrong name means listening on the wrong event.
        ''' </summary>
        Private GetValidBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasChecksIssuedTodayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodItemLimitsByKey and GetFoodItemLimitInfo, near the end of the list, are different
        ''' members with different fields, even though both names concern food item limits.
        ''' </summary>
        Private GetFoodItemLimitsByKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Reassigning this field replaces the whole delegate it held. To run more than one method
        ''' on completion, combine delegates with System.Delegate.Combine into one
        ''' SendOrPostCallback, or attach several handlers to the matching event instead.
        ''' </summary>
        Private SearchDirectShippedItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDirectShipmentOrderNotificationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFISet, GetFoodInstrumentSet and GetFISetHistory are three operations with three
        ''' fields. Visual Basic ignores letter case in names, but these spellings differ beyond
        ''' case, so the three stay separate members.
        ''' </summary>
        Private GetFISetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' VoidFoodInstruments has its own callback, separate from VoidFoodInstrument and
        ''' VoidFoodInstrumentEbt. A handler wired to one of these sees no completions from the
        ''' others.
        ''' </summary>
        Private VoidFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A delegate field that is still Nothing cannot be invoked, because calling it throws a
        ''' NullReferenceException. Any code that invokes it directly must assign it first or test
        ''' it against Nothing.
        ''' </summary>
        Private SaveFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The report data and its summary are separate operations with separate fields. A caller
        ''' that wants both starts two calls and handles two events.
        ''' </summary>
        Private GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveCheckLayout and DoesStateUseCustomLayout, declared next to each other, are separate
        ''' operations. The outcome of a save reaches only its own field and event, never those of
        ''' the layout query.
        ''' </summary>
        Private SaveCheckLayoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DoesStateUseCustomLayoutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The batch-issue group, from GetBatchIssueHistory down to GetBatchIssueDetailByFISet,
        ''' gives each operation a field. Names that share most of their words, such as
        ''' GetBatchIssueHistoryDetail, GetBatchIssueDetail and UpdateBatchIssueDetail, are still
        ''' separate operations.
        ''' </summary>
        Private GetBatchIssueHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchIssueHistoryDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentsInBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateBatchIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ReprintFoodInstrumentsInBatch is a different member from SaveReprintData further down.
        ''' Each keeps its own field despite the shared reprint wording.
        ''' </summary>
        Private ReprintFoodInstrumentsInBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveBatchIssue, SaveBatchIssueDetail and SaveBatchIssueErrors are three separate saves
        ''' with three fields. A caller using several of them handles each one's event.
        ''' </summary>
        Private SaveBatchIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBatchIssueDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBatchIssueErrorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The field is not ReadOnly, so code in this class may assign it more than once. After
        ''' reassignment it holds only the last delegate assigned and no longer refers to the
        ''' earlier one.
        ''' </summary>
        Private SetBatchIssueNumberOfChecksMailAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchIssueLettersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateBatchIssueDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchIssueDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetBatchIssueDetail and GetBatchIssueDetailByFISet differ only by the ByFISet suffix,
        ''' yet they are two members with two callbacks.
        ''' </summary>
        Private GetBatchIssueDetailByFISetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A method becomes a SendOrPostCallback through AddressOf, as in New
        ''' System.Threading.SendOrPostCallback(AddressOf OnUpdated), where OnUpdated takes a single
        ''' Object parameter.
        ''' </summary>
        Private UpdateLastCheckLDTUForListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemMastersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStaffMemberIDOnFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodInstrumentDisposition and GetFoodInstrumentEBTDisposition differ only by EBT in
        ''' the middle of the name, but each has a separate field and event.
        ''' </summary>
        Private GetFoodInstrumentDispositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAverageParticipantsPerFormulaTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentEBTDispositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentRejectionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemDetailListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodItemInfo and SaveFoodItemInfo form a get and save pair by name only. Each is its
        ''' own operation with its own field.
        ''' </summary>
        Private SaveFoodItemInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListOfPaidItemsWithoutIssuanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is a separate operation from GetListOfPaidItemsWithoutIssuance, with its own
        ''' callback and event. Subscribing to one does not report results of the other.
        ''' </summary>
        Private GetListOfPaidItemsWithoutIssuanceMNOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetVoidedFoodInstruments is a get operation, separate from VoidFoodInstrument,
        ''' VoidFoodInstruments and VoidFoodInstrumentEbt. None of the void calls shares this field.
        ''' </summary>
        Private GetVoidedFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFITypeReferenceByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCashedExceptionsListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutStandingSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIsMotherOfMultiplesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberIssuancesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodInstrument, GetFoodInstrumentByID, GetFoodInstrumentsByFoodInstrumentSetID and
        ''' GetFoodInstrumentSet are four separate operations. The plural Instruments in the third
        ''' name is what sets it apart, so a one-letter slip picks a different event.
        ''' </summary>
        Private GetFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The singular void is distinct from both the plural VoidFoodInstruments and
        ''' VoidFoodInstrumentEbt. Each has its own field, so each needs its own handler.
        ''' </summary>
        Private VoidFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoidFoodInstrumentEbtOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Despite the similar wording, this and EBTIssuanceLogAsEBTPending are separate operations
        ''' with separate callbacks. Completing one raises nothing for the other.
        ''' </summary>
        Private EbtVoidLogAsEbtPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Fis is written here with lowercase letters, while neighbouring names use FI. Visual
        ''' Basic ignores the case difference, but GetFisByLastUseDate still differs from GetFISet
        ''' beyond case, so no name clash arises.
        ''' </summary>
        Private GetFisByLastUseDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFISetHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFIHistory and GetFISetHistory above are separate operations. Set in the middle of the
        ''' name is the only difference, and each keeps its own field.
        ''' </summary>
        Private GetFIHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodInstrumentItems and GetFoodInstrumentItemsWithLinkedItems are two operations.
        ''' Switching a call from one to the other also means moving the handler to the other event.
        ''' </summary>
        Private GetFoodInstrumentItemsWithLinkedItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Marking an instrument lost and marking it stolen are separate operations, declared next
        ''' to each other, each with its own field.
        ''' </summary>
        Private MarkFoodInstrumentLostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkFoodInstrumentStolenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStopPayFileInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveFoodInstruments and SaveFoodInstrumentIssuances are separate saves. The longer name
        ''' resembles the shorter one only in spelling, and each has its own field.
        ''' </summary>
        Private SaveFoodInstrumentIssuancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSiteRedemptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetServiceSiteRedemptions has two keyed variants, one by food instrument ID and one by
        ''' food instrument set ID. All three are separate operations with their own fields, and
        ''' SaveServiceSiteRedemption is a fourth.
        ''' </summary>
        Private GetServiceSiteRedemptionsByFoodInstrumentIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveServiceSiteRedemptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveReprintDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodInstrumentSets and GetFoodInstrumentSetsForMember are separate operations. A
        ''' handler for the general get hears nothing from the member variant.
        ''' </summary>
        Private GetFoodInstrumentSetsForMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentPrintsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetEBTFoodSetsByIssuanceNumbers is separate from GetEBTFoodSets further down. Each has
        ''' its own field, so the two calls are handled through two different events.
        ''' </summary>
        Private GetEBTFoodSetsByIssuanceNumbersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTIssuanceCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The singular GetEBTIssuanceCrossRef and the plural GetEBTIssuanceCrossRefs are distinct
        ''' operations. Visual Basic tells them apart by the trailing s, not by case.
        ''' </summary>
        Private GetEBTIssuanceCrossRefsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Visual Basic identifiers are case-insensitive, so the spelling "Crossrefs" here versus
        ''' "CrossRef" elsewhere makes no difference to Visual Basic callers. It does make a
        ''' difference to case-sensitive .NET languages, so keep the casing as declared.
        ''' </summary>
        Private GetIncompleteEBTIssuanceCrossrefsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveEBTIssuanceCrossrefs and EBTIssuanceUpdateEBTIssuanceCrossRef further down are
        ''' separate operations with separate fields, despite the shared cross reference wording.
        ''' </summary>
        Private SaveEBTIssuanceCrossrefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveFoodPrescriptions and SaveFoodPrescription are two operations with two callbacks. A
        ''' caller that switches from one to the other must also move its handler to the matching
        ''' event.
        ''' </summary>
        Private SaveFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeleteFoodPrescription and DeleteFoodPrescriptions each keep their own callback.
        ''' Handlers for one do not fire for the other.
        ''' </summary>
        Private DeleteFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodPrescriptions, GetFoodPrescription above, and GetDefaultFoodPrescription and
        ''' GetDefaultFoodPrescriptions further down are four distinct operations. Singular against
        ''' plural, and Default against none, decide which field and event apply.
        ''' </summary>
        Private GetFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllMappedUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAllUPCs, GetAllMappedUPCs and GetAllUPCsDataset are three separate operations, and
        ''' each has its own field.
        ''' </summary>
        Private GetAllUPCsDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteUPCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveUPC and SaveUPCs are separate operations, and so are UpdateUpc and UpdateMultipleUpc
        ''' further down. Each pair keeps two callbacks and two events.
        ''' </summary>
        Private SaveUPCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateUpcOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMultipleUpcOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEbtAuthorizedUpcHistoryDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveNationalUPCFile, RestoreNationalUPCFile and LoadNationalUPCFile share the national
        ''' file wording but have three fields, so each step is reported through its own event.
        ''' </summary>
        Private SaveNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestoreNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAllActiveFoodDistributionItems and GetActiveFoodDistributionItems, much further down,
        ''' differ only by the word All. They are separate members, and a handler on one event does
        ''' not see completions of the other.
        ''' </summary>
        Private GetAllActiveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFoodItemsPerCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetAllFoodItemsPerCategory and GetAllFoodDistributionItemsPerCategory are separate
        ''' operations, even though both are per category.
        ''' </summary>
        Private GetAllFoodDistributionItemsPerCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTFoodSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lowercase "food" in this name and in SavefoodItem does not matter to Visual Basic
        ''' callers, because identifiers are case-insensitive. It does matter to case-sensitive .NET
        ''' languages, so keep the names as declared. A member differing only in case cannot be
        ''' added alongside them.
        ''' </summary>
        Private DeletefoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavefoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodItem, GetFoodItemFormula and GetFormulaItems are three different members with
        ''' three fields. GetFormulaItems is not GetFoodItemFormula with its words reordered.
        ''' </summary>
        Private GetFoodItemFormulaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllItemPurchaseSizesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEbtCatSubcatsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetEbtCatSubcats and SaveEBTCatsSubcats differ in more than case: the save has Cats
        ''' where the get has Cat. A text search for one name will not find the other.
        ''' </summary>
        Private SaveEBTCatsSubcatsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQualatiaErrorMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormulaItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPackageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The four food package members each keep a field: save and delete for both package and
        ''' package item. A package change and an item change therefore report separately.
        ''' </summary>
        Private SaveFoodPackageItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPackageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPackageItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllBaseFoodCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllMilkSubstitutionTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetDefaultFoodPrescriptions is the plural of GetDefaultFoodPrescription above. The two
        ''' are separate operations with separate fields.
        ''' </summary>
        Private GetDefaultFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPackageInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodCategoryListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetFoodDistributionItemsForFoodItem is a separate operation from
        ''' GetFoodDistributionItems, with its own field.
        ''' </summary>
        Private GetFoodDistributionItemsForFoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodPackagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOneToOneReconciliationReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two one-to-one reconciliation operations, report data and direct dist data, are
        ''' separate and keep separate fields.
        ''' </summary>
        Private GetOneToOneReconciliationDirectDistDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMaximumBaseFoodLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransmitAPLFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' TransmitAPLFile and TransmitCatSubcatFile are two separate transmissions, each with its
        ''' own field.
        ''' </summary>
        Private TransmitCatSubcatFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceGetNewIssuanceIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EBTIssuanceGetNewIssuanceID and EBTIssuanceFindSentIssuanceID both concern an issuance
        ''' ID, but they are separate operations with separate fields.
        ''' </summary>
        Private EBTIssuanceFindSentIssuanceIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This name sits beside EbtVoidLogAsEbtPending. The two are separate operations, and each
        ''' has its own callback and event.
        ''' </summary>
        Private EBTIssuanceLogAsEBTPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EBTIssuanceLogAsEBTPending and EBTIssuanceClearAsEBTPending are separate operations, so
        ''' logging and clearing report through different events.
        ''' </summary>
        Private EBTIssuanceClearAsEBTPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Two separate operations take the household-pending question, each with its own callback
        ''' and event. Handlers must be attached to whichever one is called.
        ''' </summary>
        Private EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EBTIssuancePending is a separate operation from the two household-pending queries just
        ''' above, with its own field and event.
        ''' </summary>
        Private EBTIssuancePendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadBankReconciliationControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFlaggedChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOverpricedChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTComplianceBuyDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInitAndCloseoutParticipationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The reconciliation and compliance report operations, from LoadBankReconciliationControl
        ''' to GetEBTReconciliationData, each have their own field.
        ''' </summary>
        Private GetEBTReconciliationDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActiveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultipliersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMultipliers, SaveVendorFoodPriceMultiplier and CheckVendorFoodPriceMultipliers are
        ''' three operations. The save uses the singular Multiplier and the check the plural, as
        ''' separate spellings rather than case variants.
        ''' </summary>
        Private SaveVendorFoodPriceMultiplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckForCurrentHouseholdSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMARCalculationMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetMARCalculationMethods and SaveMARCalculationMethods are a get and save pair with two
        ''' separate fields.
        ''' </summary>
        Private SaveMARCalculationMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckVendorFoodPriceMultipliersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemLimitInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetBaseCatLimitInfo is the last callback field. It is separate from GetFoodItemLimitInfo
        ''' just above and from the base food category limit operations near the top.
        ''' </summary>
        Private GetBaseCatLimitInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' As a Boolean field, this starts False on every new instance. Nothing in this declaration
        ''' sets it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Each operation exposes its result through an event typed by its own handler delegate. In
        ''' Visual Basic, RaiseEvent on an event with no handlers does nothing and throws nothing. A
        ''' handler attached after a completion has been raised never sees that completion, so
        ''' attach it before starting the background call. Events belong to the instance, so a
        ''' handler added to one client object hears nothing from another. While attached, a handler
        ''' keeps its target object reachable for as long as the client lives, so remove it with
        ''' RemoveHandler and the same delegate when done.
        ''' </summary>
        Public Event SaveFoodItemLimitsCompleted As SaveFoodItemLimitsCompletedEventHandler
        
        ''' <summary>
        ''' Only code inside this class can raise this event. Callers and subclasses can attach or
        ''' detach handlers with AddHandler and RemoveHandler, or through Handles, but cannot use
        ''' RaiseEvent on it.
        ''' </summary>
        Public Event SaveBaseFoodCategoryLimitsCompleted As SaveBaseFoodCategoryLimitsCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached to one event run in the order they were added, one after another, on
        ''' whichever thread raises the event.
        ''' </summary>
        Public Event GetBaseFoodCategoryLimitsCompleted As GetBaseFoodCategoryLimitsCompletedEventHandler
        
        ''' <summary>
        ''' If one handler throws, the handlers added after it do not run for that raise, and the
        ''' exception goes back to the code that raised the event.
        ''' </summary>
        Public Event SaveRiskFactorAssociationsCompleted As SaveRiskFactorAssociationsCompletedEventHandler
        
        ''' <summary>
        ''' Adding the same delegate twice makes it run twice per raise. Each RemoveHandler with
        ''' that delegate takes away one of the additions.
        ''' </summary>
        Public Event GetRiskFactorAssociationsCompleted As GetRiskFactorAssociationsCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden private field named
        ''' GetRiskFactorAssociationsSystemAddedCompletedEvent, so no other member of the class may
        ''' use that name.
        ''' </summary>
        Public Event GetRiskFactorAssociationsSystemAddedCompleted As GetRiskFactorAssociationsSystemAddedCompletedEventHandler
        
        ''' <summary>
        ''' The event is declared As an existing delegate type, so Visual Basic defines no new
        ''' handler type for it. A handler must be convertible to
        ''' GetValidBaseFoodCategoryLimitsCompletedEventHandler through AddressOf or a lambda.
        ''' </summary>
        Public Event GetValidBaseFoodCategoryLimitsCompleted As GetValidBaseFoodCategoryLimitsCompletedEventHandler
        
        ''' <summary>
        ''' The result of this background call arrives only through this event. If no handler is
        ''' attached at that point, the result is not reported anywhere else.
        ''' </summary>
        Public Event HasChecksIssuedTodayCompleted As HasChecksIssuedTodayCompletedEventHandler
        
        ''' <summary>
        ''' A class can declare a WithEvents variable of this client type and mark a method with
        ''' Handles variable.GetFoodItemLimitsByKeyCompleted. The handler is then attached whenever
        ''' the variable is assigned an object, and detached when the variable is set to another
        ''' object or to Nothing.
        ''' </summary>
        Public Event GetFoodItemLimitsByKeyCompleted As GetFoodItemLimitsByKeyCompletedEventHandler
        
        ''' <summary>
        ''' A lambda passed to AddHandler cannot be removed by writing the same lambda again, since
        ''' each lambda expression yields a different delegate. Keep the delegate in a variable and
        ''' pass that variable to RemoveHandler.
        ''' </summary>
        Public Event SearchDirectShippedItemsCompleted As SearchDirectShippedItemsCompletedEventHandler
        
        Public Event GetDirectShipmentOrderNotificationsCompleted As GetDirectShipmentOrderNotificationsCompletedEventHandler
        
        ''' <summary>
        ''' Changing the handler delegate type of this event breaks, at compile time, every
        ''' AddHandler and Handles clause written against the old type.
        ''' </summary>
        Public Event GetFISetCompleted As GetFISetCompletedEventHandler
        
        ''' <summary>
        ''' The plural void reports here and the singular void reports through
        ''' VoidFoodInstrumentCompleted. Listening on one does not capture the other.
        ''' </summary>
        Public Event VoidFoodInstrumentsCompleted As VoidFoodInstrumentsCompletedEventHandler
        
        Public Event SaveFoodInstrumentItemDetailsCompleted As SaveFoodInstrumentItemDetailsCompletedEventHandler
        
        Public Event GetFoodInstrumentFiscalRedemptionsReportDataCompleted As GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventHandler
        
        Public Event GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompleted As GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventHandler
        
        ''' <summary>
        ''' SaveCheckLayoutCompleted is raised for the save only. DoesStateUseCustomLayoutCompleted
        ''' just below is a separate event for the layout query.
        ''' </summary>
        Public Event SaveCheckLayoutCompleted As SaveCheckLayoutCompletedEventHandler
        
        Public Event DoesStateUseCustomLayoutCompleted As DoesStateUseCustomLayoutCompletedEventHandler
        
        Public Event GetBatchIssueHistoryCompleted As GetBatchIssueHistoryCompletedEventHandler
        
        ''' <summary>
        ''' GetBatchIssueHistoryCompleted and GetBatchIssueHistoryDetailCompleted are easy to
        ''' confuse. Attach to the one whose name matches the call actually started.
        ''' </summary>
        Public Event GetBatchIssueHistoryDetailCompleted As GetBatchIssueHistoryDetailCompletedEventHandler
        
        Public Event GetFoodInstrumentsInBatchCompleted As GetFoodInstrumentsInBatchCompletedEventHandler
        
        Public Event UpdateBatchIssueCompleted As UpdateBatchIssueCompletedEventHandler
        
        ''' <summary>
        ''' ReprintFoodInstrumentsInBatchCompleted reports batch reprints only.
        ''' SaveReprintDataCompleted further down is a separate event.
        ''' </summary>
        Public Event ReprintFoodInstrumentsInBatchCompleted As ReprintFoodInstrumentsInBatchCompletedEventHandler
        
        Public Event SaveBatchIssueCompleted As SaveBatchIssueCompletedEventHandler
        
        Public Event SaveBatchIssueDetailCompleted As SaveBatchIssueDetailCompletedEventHandler
        
        Public Event SaveBatchIssueErrorsCompleted As SaveBatchIssueErrorsCompletedEventHandler
        
        Public Event SetBatchIssueNumberOfChecksMailAddressCompleted As SetBatchIssueNumberOfChecksMailAddressCompletedEventHandler
        
        Public Event GetBatchIssueLettersCompleted As GetBatchIssueLettersCompletedEventHandler
        
        Public Event UpdateBatchIssueDetailCompleted As UpdateBatchIssueDetailCompletedEventHandler
        
        Public Event GetBatchIssueDetailCompleted As GetBatchIssueDetailCompletedEventHandler
        
        Public Event GetBatchIssueDetailByFISetCompleted As GetBatchIssueDetailByFISetCompletedEventHandler
        
        Public Event UpdateLastCheckLDTUForListCompleted As UpdateLastCheckLDTUForListCompletedEventHandler
        
        Public Event GetFoodItemMastersCompleted As GetFoodItemMastersCompletedEventHandler
        
        Public Event GetStaffMemberIDOnFoodInstrumentCompleted As GetStaffMemberIDOnFoodInstrumentCompletedEventHandler
        
        Public Event GetFoodInstrumentDispositionCompleted As GetFoodInstrumentDispositionCompletedEventHandler
        
        Public Event GetAverageParticipantsPerFormulaTypeCompleted As GetAverageParticipantsPerFormulaTypeCompletedEventHandler
        
        Public Event GetFoodInstrumentEBTDispositionCompleted As GetFoodInstrumentEBTDispositionCompletedEventHandler
        
        Public Event GetFoodInstrumentRejectionInfoCompleted As GetFoodInstrumentRejectionInfoCompletedEventHandler
        
        Public Event GetFoodItemDetailListItemsCompleted As GetFoodItemDetailListItemsCompletedEventHandler
        
        Public Event GetFoodItemInfoCompleted As GetFoodItemInfoCompletedEventHandler
        
        Public Event SaveFoodItemInfoCompleted As SaveFoodItemInfoCompletedEventHandler
        
        Public Event GetListOfPaidItemsWithoutIssuanceCompleted As GetListOfPaidItemsWithoutIssuanceCompletedEventHandler
        
        ''' <summary>
        ''' This is a separate event from GetListOfPaidItemsWithoutIssuanceCompleted, so a handler
        ''' on one receives nothing from the other.
        ''' </summary>
        Public Event GetListOfPaidItemsWithoutIssuanceMNCompleted As GetListOfPaidItemsWithoutIssuanceMNCompletedEventHandler
        
        Public Event GetVoidedFoodInstrumentsCompleted As GetVoidedFoodInstrumentsCompletedEventHandler
        
        Public Event GetFITypeReferenceByTypeCompleted As GetFITypeReferenceByTypeCompletedEventHandler
        
        Public Event GetCashedExceptionsListItemsCompleted As GetCashedExceptionsListItemsCompletedEventHandler
        
        Public Event GetOutStandingSetsCompleted As GetOutStandingSetsCompletedEventHandler
        
        Public Event GetIsMotherOfMultiplesCompleted As GetIsMotherOfMultiplesCompletedEventHandler
        
        Public Event GetMemberIssuancesCompleted As GetMemberIssuancesCompletedEventHandler
        
        ''' <summary>
        ''' GetFoodInstrumentCompleted and GetFoodInstrumentByIDCompleted, next to each other, are
        ''' separate events. A handler on the plain get receives nothing from the ByID call.
        ''' </summary>
        Public Event GetFoodInstrumentCompleted As GetFoodInstrumentCompletedEventHandler
        
        Public Event GetFoodInstrumentByIDCompleted As GetFoodInstrumentByIDCompletedEventHandler
        
        Public Event GetFoodInstrumentsByFoodInstrumentSetIDCompleted As GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventHandler
        
        Public Event GetFoodInstrumentSetCompleted As GetFoodInstrumentSetCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for the singular void only. VoidFoodInstrumentsCompleted and
        ''' VoidFoodInstrumentEbtCompleted are separate events.
        ''' </summary>
        Public Event VoidFoodInstrumentCompleted As VoidFoodInstrumentCompletedEventHandler
        
        Public Event VoidFoodInstrumentEbtCompleted As VoidFoodInstrumentEbtCompletedEventHandler
        
        ''' <summary>
        ''' This event and EBTIssuanceLogAsEBTPendingCompleted are independent, so a handler must be
        ''' attached to the one matching the call made.
        ''' </summary>
        Public Event EbtVoidLogAsEbtPendingCompleted As EbtVoidLogAsEbtPendingCompletedEventHandler
        
        Public Event GetFisByLastUseDateCompleted As GetFisByLastUseDateCompletedEventHandler
        
        ''' <summary>
        ''' GetFISetHistoryCompleted and GetFIHistoryCompleted just below differ only by Set.
        ''' Subscribe to the one matching the history call made.
        ''' </summary>
        Public Event GetFISetHistoryCompleted As GetFISetHistoryCompletedEventHandler
        
        Public Event GetFIHistoryCompleted As GetFIHistoryCompletedEventHandler
        
        Public Event GetFoodInstrumentItemsCompleted As GetFoodInstrumentItemsCompletedEventHandler
        
        Public Event GetFoodInstrumentItemsWithLinkedItemsCompleted As GetFoodInstrumentItemsWithLinkedItemsCompletedEventHandler
        
        Public Event GetFoodInstrumentItemDetailsByDistributionItemIdCompleted As GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventHandler
        
        ''' <summary>
        ''' The lost mark and the stolen mark each raise only their own completion event, so a
        ''' caller that handles both outcomes attaches two handlers.
        ''' </summary>
        Public Event MarkFoodInstrumentLostCompleted As MarkFoodInstrumentLostCompletedEventHandler
        
        Public Event MarkFoodInstrumentStolenCompleted As MarkFoodInstrumentStolenCompletedEventHandler
        
        Public Event GetStopPayFileInfoCompleted As GetStopPayFileInfoCompletedEventHandler
        
        ''' <summary>
        ''' SaveFoodInstrumentsCompleted and SaveFoodInstrumentIssuancesCompleted are separate
        ''' events. Moving a call from one save to the other also means moving its handler.
        ''' </summary>
        Public Event SaveFoodInstrumentsCompleted As SaveFoodInstrumentsCompletedEventHandler
        
        Public Event SaveFoodInstrumentIssuancesCompleted As SaveFoodInstrumentIssuancesCompletedEventHandler
        
        Public Event GetServiceSiteRedemptionsCompleted As GetServiceSiteRedemptionsCompletedEventHandler
        
        Public Event GetServiceSiteRedemptionsByFoodInstrumentIdCompleted As GetServiceSiteRedemptionsByFoodInstrumentIdCompletedEventHandler
        
        Public Event GetServiceSiteRedemptionsByFoodInstrumentSetIdCompleted As GetServiceSiteRedemptionsByFoodInstrumentSetIdCompletedEventHandler
        
        Public Event SaveServiceSiteRedemptionCompleted As SaveServiceSiteRedemptionCompletedEventHandler
        
        Public Event SaveReprintDataCompleted As SaveReprintDataCompletedEventHandler
        
        Public Event SaveFoodInstrumentSignatureCompleted As SaveFoodInstrumentSignatureCompletedEventHandler
        
        Public Event GetFoodInstrumentSetsCompleted As GetFoodInstrumentSetsCompletedEventHandler
        
        Public Event GetFoodInstrumentSetsForMemberCompleted As GetFoodInstrumentSetsForMemberCompletedEventHandler
        
        Public Event GetFoodInstrumentPrintsCompleted As GetFoodInstrumentPrintsCompletedEventHandler
        
        Public Event GetEBTFoodSetsByIssuanceNumbersCompleted As GetEBTFoodSetsByIssuanceNumbersCompletedEventHandler
        
        Public Event GetEBTIssuanceCrossRefCompleted As GetEBTIssuanceCrossRefCompletedEventHandler
        
        Public Event GetEBTIssuanceCrossRefsCompleted As GetEBTIssuanceCrossRefsCompletedEventHandler
        
        ''' <summary>
        ''' The casing differs from GetEBTIssuanceCrossRefsCompleted, but Visual Basic treats the
        ''' two names as unrelated members. They do not collide only because the spelling differs
        ''' beyond case.
        ''' </summary>
        Public Event GetIncompleteEBTIssuanceCrossrefsCompleted As GetIncompleteEBTIssuanceCrossrefsCompletedEventHandler
        
        Public Event SaveEBTIssuanceCrossrefsCompleted As SaveEBTIssuanceCrossrefsCompletedEventHandler
        
        Public Event GetFoodPrescriptionCompleted As GetFoodPrescriptionCompletedEventHandler
        
        ''' <summary>
        ''' The plural and singular prescription saves raise different events, so subscribe to the
        ''' one matching the call.
        ''' </summary>
        Public Event SaveFoodPrescriptionsCompleted As SaveFoodPrescriptionsCompletedEventHandler
        
        Public Event SaveFoodPrescriptionCompleted As SaveFoodPrescriptionCompletedEventHandler
        
        ''' <summary>
        ''' This is raised only for the singular delete. DeleteFoodPrescriptionsCompleted is a
        ''' different event.
        ''' </summary>
        Public Event DeleteFoodPrescriptionCompleted As DeleteFoodPrescriptionCompletedEventHandler
        
        Public Event GetFoodPrescriptionsCompleted As GetFoodPrescriptionsCompletedEventHandler
        
        ''' <summary>
        ''' GetAllUPCsCompleted, GetAllMappedUPCsCompleted and GetAllUPCsDatasetCompleted are three
        ''' events, one for each UPC listing operation.
        ''' </summary>
        Public Event GetAllUPCsCompleted As GetAllUPCsCompletedEventHandler
        
        Public Event GetAllMappedUPCsCompleted As GetAllMappedUPCsCompletedEventHandler
        
        Public Event GetAllUPCsDatasetCompleted As GetAllUPCsDatasetCompletedEventHandler
        
        Public Event DeleteUPCCompleted As DeleteUPCCompletedEventHandler
        
        Public Event SaveUPCCompleted As SaveUPCCompletedEventHandler
        
        Public Event SaveUPCsCompleted As SaveUPCsCompletedEventHandler
        
        Public Event SaveFoodDistributionItemsCompleted As SaveFoodDistributionItemsCompletedEventHandler
        
        Public Event UpdateUpcCompleted As UpdateUpcCompletedEventHandler
        
        Public Event UpdateMultipleUpcCompleted As UpdateMultipleUpcCompletedEventHandler
        
        Public Event GetEbtAuthorizedUpcHistoryDatesCompleted As GetEbtAuthorizedUpcHistoryDatesCompletedEventHandler
        
        Public Event SaveNationalUPCFileCompleted As SaveNationalUPCFileCompletedEventHandler
        
        Public Event RestoreNationalUPCFileCompleted As RestoreNationalUPCFileCompletedEventHandler
        
        Public Event LoadNationalUPCFileCompleted As LoadNationalUPCFileCompletedEventHandler
        
        Public Event GetAllFoodItemsCompleted As GetAllFoodItemsCompletedEventHandler
        
        ''' <summary>
        ''' GetAllActiveFoodDistributionItemsCompleted is not the same event as
        ''' GetActiveFoodDistributionItemsCompleted further down. The word All separates them.
        ''' </summary>
        Public Event GetAllActiveFoodDistributionItemsCompleted As GetAllActiveFoodDistributionItemsCompletedEventHandler
        
        Public Event GetAllFoodItemsPerCategoryCompleted As GetAllFoodItemsPerCategoryCompletedEventHandler
        
        Public Event GetAllFoodDistributionItemsPerCategoryCompleted As GetAllFoodDistributionItemsPerCategoryCompletedEventHandler
        
        Public Event GetEBTFoodSetsCompleted As GetEBTFoodSetsCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic callers may write this name in any case. Case-sensitive .NET languages must
        ''' match "DeletefoodItemCompleted" exactly.
        ''' </summary>
        Public Event DeletefoodItemCompleted As DeletefoodItemCompletedEventHandler
        
        Public Event SavefoodItemCompleted As SavefoodItemCompletedEventHandler
        
        Public Event GetFoodItemCompleted As GetFoodItemCompletedEventHandler
        
        Public Event GetFoodItemFormulaCompleted As GetFoodItemFormulaCompletedEventHandler
        
        Public Event GetAllItemPurchaseSizesCompleted As GetAllItemPurchaseSizesCompletedEventHandler
        
        ''' <summary>
        ''' The get event is spelled EbtCatSubcats and the save event below EBTCatsSubcats. The
        ''' extra s in the save is part of the name, not a case difference.
        ''' </summary>
        Public Event GetEbtCatSubcatsCompleted As GetEbtCatSubcatsCompletedEventHandler
        
        Public Event SaveEBTCatsSubcatsCompleted As SaveEBTCatsSubcatsCompletedEventHandler
        
        Public Event GetQualatiaErrorMessageCompleted As GetQualatiaErrorMessageCompletedEventHandler
        
        Public Event GetDefaultFoodPrescriptionCompleted As GetDefaultFoodPrescriptionCompletedEventHandler
        
        Public Event GetDefaultFoodItemsCompleted As GetDefaultFoodItemsCompletedEventHandler
        
        Public Event GetFormulaItemsCompleted As GetFormulaItemsCompletedEventHandler
        
        ''' <summary>
        ''' The four food package events each report one operation, so a handler for the package
        ''' save does not run for a package item save.
        ''' </summary>
        Public Event SaveFoodPackageCompleted As SaveFoodPackageCompletedEventHandler
        
        Public Event SaveFoodPackageItemCompleted As SaveFoodPackageItemCompletedEventHandler
        
        Public Event DeleteFoodPackageCompleted As DeleteFoodPackageCompletedEventHandler
        
        Public Event DeleteFoodPackageItemCompleted As DeleteFoodPackageItemCompletedEventHandler
        
        Public Event GetAllBaseFoodCategoriesCompleted As GetAllBaseFoodCategoriesCompletedEventHandler
        
        Public Event GetAllMilkSubstitutionTypesCompleted As GetAllMilkSubstitutionTypesCompletedEventHandler
        
        Public Event GetDefaultFoodPrescriptionsCompleted As GetDefaultFoodPrescriptionsCompletedEventHandler
        
        Public Event GetFoodPackageInfoCompleted As GetFoodPackageInfoCompletedEventHandler
        
        Public Event GetFoodCategoryListItemsCompleted As GetFoodCategoryListItemsCompletedEventHandler
        
        Public Event GetFoodDistributionItemsCompleted As GetFoodDistributionItemsCompletedEventHandler
        
        Public Event GetFoodDistributionItemsForFoodItemCompleted As GetFoodDistributionItemsForFoodItemCompletedEventHandler
        
        Public Event GetDefaultFoodPackagesCompleted As GetDefaultFoodPackagesCompletedEventHandler
        
        ''' <summary>
        ''' This is the plural counterpart of DeleteFoodPrescriptionCompleted, and a handler for
        ''' either does not fire for the other.
        ''' </summary>
        Public Event DeleteFoodPrescriptionsCompleted As DeleteFoodPrescriptionsCompletedEventHandler
        
        Public Event GetOneToOneReconciliationReportDataCompleted As GetOneToOneReconciliationReportDataCompletedEventHandler
        
        Public Event GetOneToOneReconciliationDirectDistDataCompleted As GetOneToOneReconciliationDirectDistDataCompletedEventHandler
        
        ''' <summary>
        ''' GetMaximumBaseFoodLimitCompleted is separate from the base food category limit events
        ''' near the top of the list.
        ''' </summary>
        Public Event GetMaximumBaseFoodLimitCompleted As GetMaximumBaseFoodLimitCompletedEventHandler
        
        Public Event TransmitAPLFileCompleted As TransmitAPLFileCompletedEventHandler
        
        Public Event TransmitCatSubcatFileCompleted As TransmitCatSubcatFileCompletedEventHandler
        
        Public Event EBTIssuanceGetNewIssuanceIDCompleted As EBTIssuanceGetNewIssuanceIDCompletedEventHandler
        
        Public Event EBTIssuanceFindSentIssuanceIDCompleted As EBTIssuanceFindSentIssuanceIDCompletedEventHandler
        
        Public Event EBTIssuanceUpdateEBTIssuanceCrossRefCompleted As EBTIssuanceUpdateEBTIssuanceCrossRefCompletedEventHandler
        
        ''' <summary>
        ''' This event and EbtVoidLogAsEbtPendingCompleted are independent despite their similar
        ''' names.
        ''' </summary>
        Public Event EBTIssuanceLogAsEBTPendingCompleted As EBTIssuanceLogAsEBTPendingCompletedEventHandler
        
        Public Event EBTIssuanceClearAsEBTPendingCompleted As EBTIssuanceClearAsEBTPendingCompletedEventHandler
        
        ''' <summary>
        ''' The two household-pending events are separate, so listening on one does not report calls
        ''' made through the other.
        ''' </summary>
        Public Event EBTIssuanceIsHouseholdPendingByHHIDCompleted As EBTIssuanceIsHouseholdPendingByHHIDCompletedEventHandler
        
        Public Event EBTIssuanceIsHouseholdPendingByStateWICIDCompleted As EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventHandler
        
        ''' <summary>
        ''' EBTIssuancePendingCompleted is independent of the two household-pending events just
        ''' above.
        ''' </summary>
        Public Event EBTIssuancePendingCompleted As EBTIssuancePendingCompletedEventHandler
        
        Public Event LoadBankReconciliationControlCompleted As LoadBankReconciliationControlCompletedEventHandler
        
        Public Event GetFlaggedChecksCompleted As GetFlaggedChecksCompletedEventHandler
        
        Public Event GetOverpricedChecksCompleted As GetOverpricedChecksCompletedEventHandler
        
        Public Event GetEBTComplianceBuyDataCompleted As GetEBTComplianceBuyDataCompletedEventHandler
        
        Public Event GetInitAndCloseoutParticipationCompleted As GetInitAndCloseoutParticipationCompletedEventHandler
        
        Public Event GetEBTReconciliationDataCompleted As GetEBTReconciliationDataCompletedEventHandler
        
        Public Event GetActiveFoodDistributionItemsCompleted As GetActiveFoodDistributionItemsCompletedEventHandler
        
        ''' <summary>
        ''' GetMultipliersCompleted, SaveVendorFoodPriceMultiplierCompleted and
        ''' CheckVendorFoodPriceMultipliersCompleted are three separate events for three operations.
        ''' </summary>
        Public Event GetMultipliersCompleted As GetMultipliersCompletedEventHandler
        
        Public Event SaveVendorFoodPriceMultiplierCompleted As SaveVendorFoodPriceMultiplierCompletedEventHandler
        
        Public Event CheckForCurrentHouseholdSignatureCompleted As CheckForCurrentHouseholdSignatureCompletedEventHandler
        
        Public Event GetMARCalculationMethodsCompleted As GetMARCalculationMethodsCompletedEventHandler
        
        Public Event SaveMARCalculationMethodsCompleted As SaveMARCalculationMethodsCompletedEventHandler
        
        Public Event CheckVendorFoodPriceMultipliersCompleted As CheckVendorFoodPriceMultipliersCompletedEventHandler
        
        Public Event GetFoodItemLimitInfoCompleted As GetFoodItemLimitInfoCompletedEventHandler
        
        ''' <summary>
        ''' GetBaseCatLimitInfoCompleted is the last event declared. Like each event before it, it
        ''' has no handlers until a caller attaches one.
        ''' </summary>
        Public Event GetBaseCatLimitInfoCompleted As GetBaseCatLimitInfoCompletedEventHandler
        
    End Class
    
End Namespace
