' Declares the completion-callback delegate types and three XML-serialized enums used by the
' VendorServices web-service proxy. Each delegate pairs a sender, typed only as Object, with a
' call-specific event-args type. A handful of delegates take the base AsyncCompletedEventArgs
' instead, because those calls carry no result. No delegate ever appears in a SOAP message, so
' their names and signatures matter only to code in this program that declares, raises or
' subscribes to events of these types. The enums do travel in messages, by member name, so their
' names and XmlType namespace must stay in step with the service schema.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web
Imports System.CodeDom.Compiler

Namespace VendorServices

    ''' <summary>
    ''' Each delegate is the callback type for one asynchronous service call, and a handler must
    ''' match its signature exactly, including the event-args type named in it. The GeneratedCode
    ''' attribute marks these as proxy-generator output, so hand edits in this file are overwritten
    ''' when the service reference is regenerated.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorDataCompletedEventArgs)

    ''' <summary>
    ''' Apart from the args type, this signature matches the one above, yet the two delegate types
    ''' are distinct. An instance of one cannot be cast to the other. It can only be rebuilt from
    ''' the same method with AddressOf.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorErrorAnalysisReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorErrorAnalysisReportDataCompletedEventArgs)

    ''' <summary>
    ''' A delegate type compiles to a class derived from MulticastDelegate, so one event of this
    ''' type can hold several handlers, and they run in the order they were added.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorEventCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorEventCompletedEventArgs)

    ''' <summary>
    ''' If one of several attached handlers throws, the invocation stops there. Handlers added after
    ''' it do not run for that completion, and the exception propagates back to whatever raised the
    ''' event.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorEventSNAPCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorEventSNAPCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler with a fresh AddressOf of the same method on the same instance still detaches
    ''' the handler, because delegate equality compares target and method, not the delegate object.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorEventsCompletedEventArgs)

    ''' <summary>
    ''' Under Visual Basic relaxed delegate conversion a handler may drop both parameters, for
    ''' example Sub OnDone(). It then has no access to the error, the cancellation flag or any
    ''' result.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorFIDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorFIDetailCompletedEventArgs)

    ''' <summary>
    ''' Because sender is Object, a handler that needs the raising instance must use DirectCast or
    ''' TryCast. TryCast gives Nothing instead of throwing when the object is of another type.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorFineByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorFineByIDCompletedEventArgs)

    ''' <summary>
    ''' The GeneratedCode attribute changes nothing at run time; it is read only by tools, such as
    ''' code analysis that skips generated members.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorFiscalYearsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorFiscalYearsCompletedEventArgs)

    ''' <summary>
    ''' A handler whose e parameter is a base type such as EventArgs is accepted, since the specific
    ''' args type widens to it. A narrower or unrelated parameter type is a compile error.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorFollowupCollectionFromIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorFollowupCollectionFromIDCompletedEventArgs)

    ''' <summary>
    ''' Renaming this delegate or its args type breaks every event, field and handler declaration
    ''' that names it. The SOAP traffic does not change at all, since delegates are never
    ''' serialized.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorGeographicAreaModeCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorGeographicAreaModeCompletedEventArgs)

    ''' <summary>
    ''' Delegates are immutable, so attaching or detaching a handler builds a new combined delegate.
    ''' An invocation already under way calls the list as it stood when it began.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorGeographicalAreasCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorGeographicalAreasCompletedEventArgs)

    ''' <summary>
    ''' Attaching the same method twice with AddHandler makes it run twice per completion. Each
    ''' RemoveHandler detaches only one of those copies.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorImageCompletedEventArgs)

    ''' <summary>
    ''' A handler that is never detached keeps its target object reachable for as long as the
    ''' raising object holds the delegate. This can keep a closed form or page in memory.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorImagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorImagesCompletedEventArgs)

    ''' <summary>
    ''' RaiseEvent on an event of this type with no handlers does nothing. Invoking a delegate
    ''' variable of this type that is Nothing throws NullReferenceException, so a direct call needs
    ''' a Nothing check first.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorInfoCompletedEventArgs)

    ''' <summary>
    ''' As a Sub delegate it returns nothing to the raiser. A handler can report back only through
    ''' shared state or by changing members of the object passed as e.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorInvAuditDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorInvAuditDatesCompletedEventArgs)

    ''' <summary>
    ''' Because e is passed ByVal, assigning a new object to e inside one handler does not change
    ''' what the next attached handler receives.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorInvAuditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorInvAuditsCompletedEventArgs)

    ''' <summary>
    ''' The args type is named without qualification, so it must resolve from the VendorServices
    ''' namespace or from one of the Imports above. Moving that class elsewhere without a matching
    ''' Imports stops this line compiling.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorInvestigationCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorInvestigationCompletedEventArgs)

    ''' <summary>
    ''' A handler attached only after the event it listens for has been raised is not called for
    ''' that earlier occurrence. Subscribe before starting the operation the event reports.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorLetterTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorLetterTypeCompletedEventArgs)

    ''' <summary>
    ''' The compiler also gives this type BeginInvoke and EndInvoke. Calling a handler through
    ''' BeginInvoke runs it on a thread-pool thread rather than on the thread that raised the event.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorLetterTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorLetterTypesCompletedEventArgs)

    ''' <summary>
    ''' When the project sets a root namespace, the full type name is that root namespace followed
    ''' by VendorServices. Other assemblies must use that full name.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorListingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorListingsCompletedEventArgs)

    ''' <summary>
    ''' If the args type is a class, every handler attached to one event receives the same e
    ''' instance. A change that one handler makes to its members is then seen by the handlers that
    ''' run after it.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorMonitoringReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorMonitoringReportListItemsCompletedEventArgs)

    ''' <summary>
    ''' Combining a delegate of this type with a delegate of another type throws ArgumentException
    ''' at run time, even when the parameter lists match.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorMonitoringResourcesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorMonitoringResourcesCompletedEventArgs)

    ''' <summary>
    ''' To run every handler even when some throw, call GetInvocationList and invoke each entry
    ''' inside its own Try block, instead of raising the combined delegate once.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorMonthlyAverageSalesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorMonthlyAverageSalesCompletedEventArgs)

    ''' <summary>
    ''' One method can list several events in its Handles clause, provided each event's delegate can
    ''' convert to that method's signature.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorNoOnsiteVisitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorNoOnsiteVisitsCompletedEventArgs)

    ''' <summary>
    ''' With Option Strict On, only widening relaxed conversions are allowed. A handler whose e
    ''' parameter is a type derived from the args type is rejected, because that would need a
    ''' narrowing conversion.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorOnlineApplicationParametersCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorOnlineApplicationParametersCompletedEventArgs)

    ''' <summary>
    ''' Assigning a new instance to a WithEvents variable moves its Handles subscriptions to that
    ''' instance. Setting the variable to Nothing detaches them.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorParticipantRatiosCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorParticipantRatiosCompletedEventArgs)

    ''' <summary>
    ''' AddressOf on a Shared method gives a delegate with no target instance, so subscribing it
    ''' keeps no object alive.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorPeerGroupPriceListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorPeerGroupPriceListsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorPendingPriceListCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorPendingPriceListCompletedEventArgs)

    ''' <summary>
    ''' Handlers receive e ByVal but can still keep a reference to it after returning. Anything that
    ''' later reads that reference sees the object's state at that moment, not a snapshot.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorPriceListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorPriceListsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorProfileCompletedEventArgs)

    ''' <summary>
    ''' Detaching a handler from inside its own invocation does not stop the current run. Because
    ''' the list was already fixed, later handlers in that run are still called.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorRankingInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorRankingInfoCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorSanctionPointsListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorSanctionPointsListItemsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorScanEventImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorScanEventImageCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorStampCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorStampCompletedEventArgs)

    ''' <summary>
    ''' Two handlers for this event and the one above cannot share one method under Option Strict
    ''' On, unless its e parameter is a type that both args types widen to.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorStampsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorStampsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorSummaryByPeerReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorSummaryByPeerReportDataCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorTradeNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorTradeNameCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorUpcPriceListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorUpcPriceListsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorViolationPointsListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorViolationPointsListItemsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorViolationReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorViolationReportDataCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorWithoutMonitoringVisitReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorWithoutMonitoringVisitReportListItemsCompletedEventArgs)

    ''' <summary>
    ''' Events raised from within a handler of this type nest inside the current call, so a handler
    ''' that starts another operation and raises its completion synchronously runs that code before
    ''' returning.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsByCountyListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsByCountyListItemsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsForComboBoxCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsForComboBoxCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsForComboBoxEnrolledAndTerminatedCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsForComboBoxEnrolledAndTerminatedCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsForMonitoringCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsForMonitoringCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsForWholesalerByTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsForWholesalerByTypeCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsWithInvAuditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsWithInvAuditsCompletedEventArgs)

    ''' <summary>
    ''' As with every delegate here, the signature fixes only parameter types. Nothing in the type
    ''' restricts which thread or object raises it.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVendorsWithNoRedemptionsInLast90DaysCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorsWithNoRedemptionsInLast90DaysCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationAlertbyClassificationCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationAlertbyClassificationCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationAlertbyVendorIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationAlertbyVendorIdCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationClassificationCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationClassificationCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationClassificationItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationClassificationItemsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationSummaryByClassCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationSummaryByClassCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationSummaryListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationSummaryListItemsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationTypesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsAssociatedMonitoringEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsAssociatedMonitoringEventsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsByAreaCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsByAreaCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsByClaimIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsByClaimIDCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsByFineIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsByFineIDCompletedEventArgs)

    ''' <summary>
    ''' A handler method may have a different name and parameter names from the delegate. Only the
    ''' parameter types and ByVal passing have to match.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetViolationsForVendorCompletedEventHandler(ByVal sender As Object, ByVal e As GetViolationsForVendorCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVoucherBatchCompletedEventHandler(ByVal sender As Object, ByVal e As GetVoucherBatchCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVoucherReconciliationCompletedEventHandler(ByVal sender As Object, ByVal e As GetVoucherReconciliationCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVoucherReconciliationRejectionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVoucherReconciliationRejectionsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWholesalerCompletedEventHandler(ByVal sender As Object, ByVal e As GetWholesalerCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWholesalerTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetWholesalerTypesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWholesalerTypesForWholesalerCompletedEventHandler(ByVal sender As Object, ByVal e As GetWholesalerTypesForWholesalerCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWholesalersCompletedEventHandler(ByVal sender As Object, ByVal e As GetWholesalersCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetZonesCompletedEventHandler(ByVal sender As Object, ByVal e As GetZonesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasAppVendorRecordCompletedEventHandler(ByVal sender As Object, ByVal e As HasAppVendorRecordCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasScheduledTrainingCompletedEventHandler(ByVal sender As Object, ByVal e As HasScheduledTrainingCompletedEventArgs)

    ''' <summary>
    ''' An event of this type declared with Custom Event can define its own AddHandler,
    ''' RemoveHandler and RaiseEvent blocks. Those blocks must accept and call delegates of exactly
    ''' this type.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasUnvoidedChecksCompletedEventHandler(ByVal sender As Object, ByVal e As HasUnvoidedChecksCompletedEventArgs)

#Region " InvokedFromTypeEnum "
    ''' <summary>
    ''' XmlSerializer writes and reads this enum by member name, under the XmlType namespace. That
    ''' namespace must match the service schema or the value will not bind. Renaming a member
    ''' changes the text sent over the wire. Reordering members changes only the numeric values seen
    ''' inside this program.
    ''' </summary>
    <Serializable(), GeneratedCode("System.Xml", "2.0.50727.5494"), XmlType([Namespace]:="http://Localhost/Wic.Services/VendorServices")> _
    Public Enum InvokedFromTypeEnum
        ''' <summary>
        ''' Implicitly 0, so a field of this type that is never assigned reads as UserInterface. A
        ''' caller running as the end-of-month process has to set EndOfMonthProcess itself.
        ''' </summary>
        UserInterface
        ''' <summary>
        ''' Implicitly 1. If the service sends a name that is not listed here, XmlSerializer fails
        ''' the whole deserialization with an InvalidOperationException rather than falling back to
        ''' a default. Any member added on the service side needs a matching member here.
        ''' </summary>
        EndOfMonthProcess
    End Enum
#End Region

    ''' <summary>
    ''' The enum just above sits between delegate declarations, but declaration order has no effect
    ''' here. Each type is resolved by name wherever it is used.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsCorporateParentZonesUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsCorporateParentZonesUseCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsRetailItemInUseCompletedEventHandler(ByVal sender As Object, ByVal e As IsRetailItemInUseCompletedEventArgs)

    ''' <summary>
    ''' Changing a ByVal parameter here to ByRef would make every existing handler and AddressOf
    ''' conversion incompatible, because relaxed conversion does not bridge ByVal and ByRef.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsServerAvailableCompletedEventHandler(ByVal sender As Object, ByVal e As IsServerAvailableCompletedEventArgs)

    ''' <summary>
    ''' Each handler for this event gets the Object sender first and the args second, and that order
    ''' is fixed by the declaration. Swapping the parameters in a handler is a compile error, not a
    ''' silent mix-up.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IssueVendorStampCompletedEventHandler(ByVal sender As Object, ByVal e As IssueVendorStampCompletedEventArgs)

#Region " LevelTypeEnum "
    ''' <summary>
    ''' The same name-based XML rules apply as for InvokedFromTypeEnum. The member names are the
    ''' wire values, so they stay exactly as written, prefix included.
    ''' </summary>
    <Serializable(), GeneratedCode("System.Xml", "2.0.50727.5494"), XmlType([Namespace]:="http://Localhost/Wic.Services/VendorServices")> _
    Public Enum LevelTypeEnum
        ''' <summary>
        ''' Value 0 and therefore the default, so a level that was never set reads as an error, not
        ''' as a plain message.
        ''' </summary>
        ltError
        ''' <summary>
        ''' Implicitly 1, between ltError at 0 and ltMessage at 2. A test such as level &lt;=
        ''' LevelTypeEnum.ltWarning is True for ltWarning and ltError and False for ltMessage.
        ''' Inserting a member above this one would shift what such tests select.
        ''' </summary>
        ltWarning
        ''' <summary>
        ''' Values run 0 to 2 in declaration order, from error to message. Any numeric comparison of
        ''' levels depends on that order, so new members belong at the end.
        ''' </summary>
        ltMessage
    End Enum
#End Region

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadInventoryAuditVisitSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As LoadInventoryAuditVisitSummaryCompletedEventArgs)

    ''' <summary>
    ''' A delegate variable of this type can be compared with Is Nothing to test whether any handler
    ''' is attached before calling it directly.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadInventoryAuditVouchesRedeemedCompletedEventHandler(ByVal sender As Object, ByVal e As LoadInventoryAuditVouchesRedeemedCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadMAROverrideCompletedEventHandler(ByVal sender As Object, ByVal e As LoadMAROverrideCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadVendorRankingOfChecksRedeemedCompletedEventHandler(ByVal sender As Object, ByVal e As LoadVendorRankingOfChecksRedeemedCompletedEventArgs)

    ''' <summary>
    ''' Handlers for this event run one after another on the raising thread, so a slow handler
    ''' delays every handler attached after it.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LogApplicantCompletedEventHandler(ByVal sender As Object, ByVal e As LogApplicantCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub MoveFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As MoveFollowupCompletedEventArgs)

    ''' <summary>
    ''' Like the other typed delegates, this one can be raised by any code that holds the delegate.
    ''' Being declared Public, the type is visible to every referencing assembly.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub NeedToBeReissuedVendorStampsCompletedEventHandler(ByVal sender As Object, ByVal e As NeedToBeReissuedVendorStampsCompletedEventArgs)

    ''' <summary>
    ''' This handler takes the base AsyncCompletedEventArgs, because the call returns no result.
    ''' Only Error, Cancelled and UserState are available. A failed post shows up only through
    ''' Error, so check it before treating the batch as posted.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub PostVoucherBatchCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)

#Region " PurchaseType "
    ''' <summary>
    ''' This is the only enum here that pins its numbers explicitly. The numbers matter only for
    ''' casts and stored integers inside this program, because the XML carries the member names.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://Localhost/Wic.Services/VendorServices"), GeneratedCode("System.Xml", "2.0.50727.5494")> _
    Public Enum PurchaseType
        ''' <summary>
        ''' 0 is the default, so a PurchaseType that is left unassigned means all purchases.
        ''' </summary>
        AllPurchases = 0
        ''' <summary>
        ''' Pinned to 1, so CType(1, PurchaseType) gives this member, and it is written to XML as
        ''' the text PartPurchasesOnly. An integer with no member, such as 3, converts without
        ''' complaint in Visual Basic. XmlSerializer then rejects it with an
        ''' InvalidOperationException when writing the message.
        ''' </summary>
        PartPurchasesOnly = 1
        ''' <summary>
        ''' Part and comp are separate values, not bit flags, and 1 Or 2 gives 3, which is not a
        ''' defined member. AllPurchases is the way to ask for both.
        ''' </summary>
        CompPurchasesOnly = 2
    End Enum
#End Region

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RandomFITypeSampleReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As RandomFITypeSampleReportDataCompletedEventArgs)

    ''' <summary>
    ''' Two handlers attached to this event may both change shared state. They never overlap within
    ''' one raise, because the invocation list is called sequentially.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ReassessImportedPeerGroupsCompletedEventHandler(ByVal sender As Object, ByVal e As ReassessImportedPeerGroupsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ReassessPeerGroupsCompletedEventHandler(ByVal sender As Object, ByVal e As ReassessPeerGroupsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RecalculateAllPeerPricesCompletedEventHandler(ByVal sender As Object, ByVal e As RecalculateAllPeerPricesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RecalculatePeerPriceCompletedEventHandler(ByVal sender As Object, ByVal e As RecalculatePeerPriceCompletedEventArgs)

    ''' <summary>
    ''' A handler written as a lambda or a nested method that captures local variables keeps those
    ''' variables alive as long as the delegate stays attached.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ReplaceVendorStampCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceVendorStampCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAbusesNotedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAbusesNotedCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveActionDatesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveActionDatesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveAppealCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAppealCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveApplicationWizardCompletedEventHandler(ByVal sender As Object, ByVal e As SaveApplicationWizardCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCivilMoneyPenaltyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCivilMoneyPenaltyCompletedEventArgs)

    ''' <summary>
    ''' Catching exceptions inside the handler keeps a failure from reaching the raising code and
    ''' from stopping handlers attached after this one.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveClaimCompletedEventHandler(ByVal sender As Object, ByVal e As SaveClaimCompletedEventArgs)

    ''' <summary>
    ''' There is no result payload here either. Success is known only from Error being Nothing and
    ''' Cancelled being False.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveClosingFollowupActivityCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)

    ''' <summary>
    ''' Unlike the delegate just above, this one names its own args type. One handler with e typed
    ''' as AsyncCompletedEventArgs can serve both events only if this args type derives from that
    ''' base.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplaintCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplaintCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplaintTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplaintTypeCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyCompletedEventArgs)

    ''' <summary>
    ''' Same base-args shape as PostVoucherBatch, so there is no typed result to read.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyFICompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)

    ''' <summary>
    ''' Under Option Strict On, a method whose e parameter is this specific args type cannot be
    ''' attached to an event declared with one of the base-args delegates. Moving a call between the
    ''' two kinds means changing the handler's parameter too.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyFollowupCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyFollowupNodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyFollowupNodeCompletedEventArgs)

    ''' <summary>
    ''' Handlers for this event and for its neighbours are independent types. A shared subscription
    ''' helper has to be generic over the delegate type, or overloaded once per delegate.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyInvestigatorsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyInvestigatorsCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyListCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyListCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyPackagesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveComplianceBuyParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveComplianceBuyParticipantsCompletedEventArgs)

    ''' <summary>
    ''' A delegate of this type captures one target and one method per entry, so attaching the same
    ''' method of two different objects gives two separate entries.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCorporateParentCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCorporateParentCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCorrectiveActionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCorrectiveActionCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCorrectiveActionPlanCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCorrectiveActionPlanCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCostContainmentDecisionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCostContainmentDecisionCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCustomActivityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCustomActivityCompletedEventArgs)

    ''' <summary>
    ''' Exceptions thrown while a handler of this type runs do not pass through the args object.
    ''' Only a failure already stored in it by the raiser is visible there.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveDenialCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDenialCompletedEventArgs)

    ''' <summary>
    ''' Same base-args shape as PostVoucherBatch. Inspect Error and Cancelled only.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTComplianceBuyParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)

    ''' <summary>
    ''' This delegate and the base-args one above cannot be combined into one invocation list.
    ''' Delegate.Combine requires both operands to be the same delegate type.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTMARVariablesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTMARVariablesCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTNotificationCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEducationalBuyEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEducationalBuyEventCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEducationalBuyFollowupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEducationalBuyFollowupCompletedEventArgs)

    ''' <summary>
    ''' An object's handler methods may be attached to this event from any number of raising
    ''' instances, and sender tells them which instance raised it.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEventCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEventCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEventRelationshipCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEventRelationshipCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFinalDispositionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFinalDispositionCompletedEventArgs)

    ''' <summary>
    ''' Because sender is Object, a handler called with Nothing as sender can still run. Any
    ''' DirectCast on it then yields Nothing, and the next member access throws.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFineCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFineCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFirstDenialLetterReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFirstDenialLetterReturnedCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFollowupActivityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFollowupActivityCompletedEventArgs)

    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodCheckBundleCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodCheckBundleCompletedEventArgs)

    ''' <summary>
    ''' Like every delegate in this namespace, this type declares no wire format, so regenerating it
    ''' with the same name and signature leaves all existing subscriptions compiling.
    ''' </summary>
    <GeneratedCode("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodDistributionItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodDistributionItemCompletedEventArgs)

End Namespace
