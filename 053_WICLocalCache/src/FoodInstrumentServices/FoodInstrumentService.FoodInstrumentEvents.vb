' Declares completion events for a SOAP web service client class derived from
' SoapHttpClientProtocol, with one event for each named call. Each event is typed by its own
' delegate, so a subscriber's handler must match that delegate's signature exactly. Under Visual
' Basic rules, only code inside FoodInstrumentService, in any of its partial parts, can raise
' these events. Callers can only attach or detach handlers. Option Strict Off permits late binding
' and implicit narrowing conversions, while Option Explicit On still requires every variable to be
' declared.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Handlers attach with AddHandler or through a WithEvents field with a Handles clause. If
        ''' an event is raised with no handler attached, RaiseEvent does nothing, so subscribing is
        ''' optional.
        ''' </summary>
        Public Event GetFISetCompleted As GetFISetCompletedEventHandler
        
        ''' <summary>
        ''' Attached handlers run in the order they were added, and an exception thrown by one
        ''' handler stops the later ones from running for that raise.
        ''' </summary>
        Public Event VoidFoodInstrumentsCompleted As VoidFoodInstrumentsCompletedEventHandler
        
        Public Event SaveFoodInstrumentItemDetailsCompleted As SaveFoodInstrumentItemDetailsCompletedEventHandler
        
        ''' <summary>
        ''' The report data event and the summary event below are separate members, so a listener
        ''' that needs both results must subscribe to each one.
        ''' </summary>
        Public Event GetFoodInstrumentFiscalRedemptionsReportDataCompleted As GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventHandler
        
        Public Event GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompleted As GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventHandler
        
        Public Event SaveCheckLayoutCompleted As SaveCheckLayoutCompletedEventHandler
        
        Public Event DoesStateUseCustomLayoutCompleted As DoesStateUseCustomLayoutCompletedEventHandler
        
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
        ''' The MN-suffixed event is its own member, and handlers on the event above are not called
        ''' when it is raised.
        ''' </summary>
        Public Event GetListOfPaidItemsWithoutIssuanceMNCompleted As GetListOfPaidItemsWithoutIssuanceMNCompletedEventHandler
        
        Public Event GetVoidedFoodInstrumentsCompleted As GetVoidedFoodInstrumentsCompletedEventHandler
        
        Public Event GetFITypeReferenceByTypeCompleted As GetFITypeReferenceByTypeCompletedEventHandler
        
        Public Event GetCashedExceptionsListItemsCompleted As GetCashedExceptionsListItemsCompletedEventHandler
        
        Public Event GetOutStandingSetsCompleted As GetOutStandingSetsCompletedEventHandler
        
        Public Event GetIsMotherOfMultiplesCompleted As GetIsMotherOfMultiplesCompletedEventHandler
        
        Public Event GetMemberIssuancesCompleted As GetMemberIssuancesCompletedEventHandler
        
        Public Event GetFoodInstrumentCompleted As GetFoodInstrumentCompletedEventHandler
        
        Public Event GetFoodInstrumentByIDCompleted As GetFoodInstrumentByIDCompletedEventHandler
        
        Public Event GetFoodInstrumentsByFoodInstrumentSetIDCompleted As GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventHandler
        
        Public Event GetFoodInstrumentSetCompleted As GetFoodInstrumentSetCompletedEventHandler
        
        Public Event VoidFoodInstrumentCompleted As VoidFoodInstrumentCompletedEventHandler
        
        ''' <summary>
        ''' The void, EBT void and EBT pending events are distinct, so code reacting to every kind
        ''' of void must handle all three.
        ''' </summary>
        Public Event VoidFoodInstrumentEbtCompleted As VoidFoodInstrumentEbtCompletedEventHandler
        
        Public Event EbtVoidLogAsEbtPendingCompleted As EbtVoidLogAsEbtPendingCompletedEventHandler
        
        Public Event GetFisByLastUseDateCompleted As GetFisByLastUseDateCompletedEventHandler
        
        Public Event GetFISetHistoryCompleted As GetFISetHistoryCompletedEventHandler
        
        Public Event GetFIHistoryCompleted As GetFIHistoryCompletedEventHandler
        
        Public Event GetFoodInstrumentItemsCompleted As GetFoodInstrumentItemsCompletedEventHandler
        
        Public Event GetFoodInstrumentItemsWithLinkedItemsCompleted As GetFoodInstrumentItemsWithLinkedItemsCompletedEventHandler
        
        Public Event GetFoodInstrumentItemDetailsByDistributionItemIdCompleted As GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventHandler
        
        Public Event MarkFoodInstrumentLostCompleted As MarkFoodInstrumentLostCompletedEventHandler
        
        ''' <summary>
        ''' A handler attached to the lost event is never invoked by a raise of the stolen event, or
        ''' the other way round.
        ''' </summary>
        Public Event MarkFoodInstrumentStolenCompleted As MarkFoodInstrumentStolenCompletedEventHandler
        
        Public Event GetStopPayFileInfoCompleted As GetStopPayFileInfoCompletedEventHandler
        
        Public Event SaveFoodInstrumentsCompleted As SaveFoodInstrumentsCompletedEventHandler
        
        Public Event SaveFoodInstrumentIssuancesCompleted As SaveFoodInstrumentIssuancesCompletedEventHandler
        
        Public Event SaveReprintDataCompleted As SaveReprintDataCompletedEventHandler
        
        ''' <summary>
        ''' Renaming or removing any event here breaks every Handles clause and AddHandler call that
        ''' names it.
        ''' </summary>
        Public Event SaveFoodInstrumentSignatureCompleted As SaveFoodInstrumentSignatureCompletedEventHandler
        
        Public Event GetFoodInstrumentSetsCompleted As GetFoodInstrumentSetsCompletedEventHandler
        
        Public Event GetFoodInstrumentSetsForMemberCompleted As GetFoodInstrumentSetsForMemberCompletedEventHandler
        
        ''' <summary>
        ''' Every event here is Public, so any new one added to this list becomes visible to all
        ''' code that uses the class.
        ''' </summary>
        Public Event GetFoodInstrumentPrintsCompleted As GetFoodInstrumentPrintsCompletedEventHandler
        
    End Class
    
End Namespace
