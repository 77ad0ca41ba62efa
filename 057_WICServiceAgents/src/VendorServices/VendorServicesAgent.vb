' Declares the handler delegate types for the completion events of an asynchronous web-service
' client, one type per operation, each pairing an Object sender with that operation's own args
' class. Nothing here holds state or runs by itself. Each type only fixes the shape of a method
' that calling code attaches with AddHandler or a Handles clause. Control reaches such a method
' when the matching event is raised with a sender and an args object. A handler therefore has to
' be attached before the event fires if it is to see that completion, and each event accepts only
' methods compatible with its own delegate.
Namespace VendorServices

    ''' <summary>
    ''' Each delegate here is the handler type for one completion event on the service client. Its
    ''' only job is to fix the signature (sender As Object, e As the matching
    ''' ...CompletedEventArgs). A handler attached to that event must take those parameter types, or
    ''' types Visual Basic can relax them to. GeneratedCodeAttribute marks the declaration as
    ''' produced by a tool. It has no effect at run time, but code analysis and coverage tools treat
    ''' the type as generated. Hand edits to these declarations are lost when the types are produced
    ''' again from the service description, so behaviour changes belong in calling code or in the
    ''' service contract. The Namespace block is relative to the project's root namespace, so the
    ''' full type name is the root namespace followed by WIC.ServiceAgents.VendorServices.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHasSignatureUserIDsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHasSignatureUserIDsCompletedEventArgs)

    ''' <summary>
    ''' Every delegate here is multicast. AddHandler appends to the event's invocation list, and the
    ''' handlers then run one after another in the order they were added. If one handler throws, the
    ''' exception leaves the raise and the handlers after it do not run.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHearingCompletedEventHandler(ByVal sender As Object, ByVal e As GetHearingCompletedEventArgs)

    ''' <summary>
    ''' All of these types declare sender as Object, so a handler that needs the client must cast it
    ''' with DirectCast or TryCast. Under Option Strict On, passing sender straight to a member that
    ''' expects the client type does not compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighCostFoodInstrumentsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighCostFoodInstrumentsReportDataCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic relaxed delegate conversion lets a method with no parameters at all, such as
    ''' Sub OnDone(), be attached through AddressOf. The arguments are then dropped, which suits a
    ''' handler that only needs to know the call finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighCostVendorSummaryByFITypeReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighCostVendorSummaryByFITypeReportDataCompletedEventArgs)

    ''' <summary>
    ''' A handler may also declare e As Object, because every args class widens to Object. One
    ''' method can then serve several of these events and branch on tests such as TypeOf e Is
    ''' GetHighCostVendorSummaryByVendorReportDataCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighCostVendorSummaryByVendorReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighCostVendorSummaryByVendorReportDataCompletedEventArgs)

    ''' <summary>
    ''' Adding the same method twice adds two entries. After two AddHandler calls with AddressOf
    ''' OnSets, the invocation list holds 2 delegates and OnSets runs twice per completion. One
    ''' RemoveHandler brings the count back to 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskCriteriaVendorManualSetsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskCriteriaVendorManualSetsCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler finds an entry by matching target object and method, so AddressOf
    ''' Me.OnCriterias removes what an earlier AddressOf Me.OnCriterias added. An inline lambda
    ''' cannot be removed that way, because each lambda expression produces a different delegate.
    ''' Keep it in a variable of this type if it must be detached later.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskCriteriasCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskCriteriasCompletedEventArgs)

    ''' <summary>
    ''' Delegate types with matching signatures are still distinct types, so an existing instance of
    ''' one cannot be assigned to a variable of another. It must be wrapped, as in New
    ''' GetHighRiskFiscalYearCriteriaCompletedEventHandler(AddressOf other.Invoke), and that
    ''' compiles only where the parameter types are compatible.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskFiscalYearCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskFiscalYearCriteriaCompletedEventArgs)

    ''' <summary>
    ''' These are Sub delegates, so a handler returns nothing to the code that raises the event.
    ''' Anything it must pass back has to go through objects it can reach, such as fields of its own
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskFiscalYearsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskFiscalYearsCompletedEventArgs)

    ''' <summary>
    ''' The compiler gives each of these types Invoke, BeginInvoke and EndInvoke members whose
    ''' parameters mirror the declaration. Changing the parameter list here changes what every
    ''' direct Invoke call must pass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskReportListItemsCompletedEventArgs)

    ''' <summary>
    ''' A Handles clause names the event, not this delegate type, so renaming the delegate leaves
    ''' Handles-based methods untouched. Code that declares fields or variables As
    ''' GetHighRiskValuesCompletedEventHandler must follow the new name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetHighRiskValuesCompletedEventHandler(ByVal sender As Object, ByVal e As GetHighRiskValuesCompletedEventArgs)

    ''' <summary>
    ''' GetInvAuditDatasetForFoodItemExcelExport and the ForUPC variant next differ only in the
    ''' middle word. Each carries its own args class, so a handler typed for one will not bind to
    ''' the other unless e is widened to a shared type such as Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAuditDatasetForFoodItemExcelExportCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAuditDatasetForFoodItemExcelExportCompletedEventArgs)

    ''' <summary>
    ''' A delegate runs on whichever thread invokes it and does no thread switching of its own. If
    ''' the event is raised on a worker thread, a handler that touches UI controls has to marshal
    ''' back to the UI thread itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAuditDatasetForUPCExcelExportCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAuditDatasetForUPCExcelExportCompletedEventArgs)

    ''' <summary>
    ''' Subscribing keeps the handler's target alive. The event source references the delegate, and
    ''' the delegate references the object whose method it wraps, so a long-lived client keeps
    ''' subscribers from being collected until RemoveHandler is called.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAuditListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAuditListsCompletedEventArgs)

    ''' <summary>
    ''' The underscore is part of the identifier. Every reference, including the args type
    ''' GetInvAudit_ChangeExcludeListCompletedEventArgs, must keep it in the same place.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAudit_ChangeExcludeListCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAudit_ChangeExcludeListCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic compares identifiers without regard to case. A second declaration named
    ''' getinvaudit_receivedfoodsbyupcCompletedEventHandler in this namespace would therefore clash
    ''' with this one rather than add a new type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAudit_ReceivedFoodsByUPCCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAudit_ReceivedFoodsByUPCCompletedEventArgs)

    ''' <summary>
    ''' GetInvAudit_RedeemedFoodInsts and GetInvAudit_RedeemedFoods next share a long prefix but are
    ''' separate types with separate args classes. Check the full name in each AddHandler statement
    ''' when handling both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAudit_RedeemedFoodInstsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAudit_RedeemedFoodInstsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAudit_RedeemedFoodsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAudit_RedeemedFoodsCompletedEventArgs)

    ''' <summary>
    ''' GetInvAudit_Report and the GetInventoryAudit types that follow use two different prefixes,
    ''' InvAudit_ and InventoryAudit. They are unrelated types, so a text search on one prefix will
    ''' not find handlers written for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInvAudit_ReportCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvAudit_ReportCompletedEventArgs)

    ''' <summary>
    ''' When attached as a lambda, as in AddHandler client.GetInventoryAuditByEventIDCompleted,
    ''' Sub(s, ev) ..., the lambda's parameter types are inferred from this delegate. ev is then
    ''' typed as the args class without being declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInventoryAuditByEventIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryAuditByEventIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInventoryAuditEntriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryAuditEntriesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInventoryAuditFIsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryAuditFIsCompletedEventArgs)

    ''' <summary>
    ''' Invoking a delegate variable that holds Nothing throws NullReferenceException, whereas
    ''' RaiseEvent on an event with no handlers does nothing. Code that calls Invoke on a stored
    ''' instance of this type must test for Nothing first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetInventoryAuditInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryAuditInvoicesCompletedEventArgs)

    ''' <summary>
    ''' Under Option Strict On, relaxation covers widening only. A handler may take e As Object, but
    ''' not a type that e would have to narrow to, and such a mismatch is reported where AddressOf
    ''' is compiled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetItemPurchaseSizesCompletedEventHandler(ByVal sender As Object, ByVal e As GetItemPurchaseSizesCompletedEventArgs)

    ''' <summary>
    ''' If a handler method is overloaded, AddressOf picks the overload whose parameters fit this
    ''' delegate. Two overloads with one name can therefore serve this event and another event whose
    ''' args class differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEventArgs)

    ''' <summary>
    ''' GetLatestMonitoringVisit here and GetMonitoringVisit further down are separate types with
    ''' separate args classes. A handler for one is not called when the other operation completes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetLatestMonitoringVisitCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestMonitoringVisitCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetLetterCompletedEventHandler(ByVal sender As Object, ByVal e As GetLetterCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetLogoCompletedEventHandler(ByVal sender As Object, ByVal e As GetLogoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetLowVarianceVendorSummaryReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetLowVarianceVendorSummaryReportDataCompletedEventArgs)

    ''' <summary>
    ''' Type.GetType and other reflection lookups compare names case-sensitively by default, unlike
    ''' Visual Basic source. A string lookup for this type must use MARApprovals exactly as cased
    ''' here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMARApprovalsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMARApprovalsCompletedEventArgs)

    ''' <summary>
    ''' GetMailMergeData and GetMailMergeFields next are distinct events with distinct args classes.
    ''' Code that needs both results must attach a handler to each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMailMergeDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailMergeDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMailMergeFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailMergeFieldsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMaxViolationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxViolationTypeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMinimumVendorIDLengthCompletedEventHandler(ByVal sender As Object, ByVal e As GetMinimumVendorIDLengthCompletedEventArgs)

    ''' <summary>
    ''' The compiler resolves this delegate only by the exact spelling declared here, and its args
    ''' type uses the same spelling. Every reference must match letter for letter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMissingIntialMarCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMissingIntialMarCategoriesCompletedEventArgs)

    ''' <summary>
    ''' GetMonitorArea and GetMonitorAreaData (next) are separate delegate types, each tied to its
    ''' own args class. A handler written for one is not accepted for the other's event unless one
    ''' args type converts to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitorAreaCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorAreaCompletedEventArgs)

    ''' <summary>
    ''' One method can appear in a Handles clause for several events, for example Handles
    ''' client.GetMonitorAreaCompleted, client.GetMonitorAreaDataCompleted. This works only when its
    ''' parameters fit both delegates, which in practice means e As Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitorAreaDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorAreaDataCompletedEventArgs)

    ''' <summary>
    ''' GetMonitorResourcesByFeature and GetMonitorResources (next) also differ only in a suffix.
    ''' Check which event a handler is added to, because each delegate carries its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitorResourcesByFeatureCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorResourcesByFeatureCompletedEventArgs)

    ''' <summary>
    ''' A Handles clause needs the client reference to be a WithEvents field. With a local variable
    ''' or a plain field, AddHandler is the only way to attach a method of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitorResourcesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorResourcesCompletedEventArgs)

    ''' <summary>
    ''' GetMonitoringEvents and GetMonitoringEventsWithViolations next are two types, not one type
    ''' with an option. A handler attached to the plain event sees nothing when the WithViolations
    ''' operation completes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitoringEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitoringEventsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitoringEventsWithViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitoringEventsWithViolationsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetMonitoringVisitCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitoringVisitCompletedEventArgs)

    ''' <summary>
    ''' The e parameter is ByVal, so assigning a new object to e inside a handler changes only that
    ''' handler's copy of the reference. Later handlers in the invocation list still receive the
    ''' original argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetNextPVendorIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetNextPVendorIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOccurenceAndActivitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOccurenceAndActivitiesCompletedEventArgs)

    ''' <summary>
    ''' The ByUsername variant and plain GetOnlineProfiles (next) are different delegate types with
    ''' different args classes. Handlers cannot be shared between their events just because the
    ''' names overlap.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOnlineProfilesByUsernameCompletedEventHandler(ByVal sender As Object, ByVal e As GetOnlineProfilesByUsernameCompletedEventArgs)

    ''' <summary>
    ''' GetInvocationList on an instance returns the attached handlers as separate delegates.
    ''' Calling them one by one is the way to catch an exception from each, instead of letting the
    ''' first failure stop the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOnlineProfilesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOnlineProfilesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOtherOwnershipStructuresCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherOwnershipStructuresCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOtherQuestionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherQuestionsCompletedEventArgs)

    ''' <summary>
    ''' GetOtherWicPrograms and GetOtherWicProgramsServed next are separate delegates with separate
    ''' args classes. A handler for the plain one does not fire for the Served one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOtherWicProgramsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherWicProgramsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOtherWicProgramsServedCompletedEventHandler(ByVal sender As Object, ByVal e As GetOtherWicProgramsServedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOutstandingApplicaitonListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutstandingApplicaitonListItemsCompletedEventArgs)

    ''' <summary>
    ''' Delegate.Combine returns a new delegate rather than changing either operand. Delegate.Remove
    ''' returns Nothing once the last entry is gone, so code that stores an instance of this type
    ''' must keep the returned value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOverchargesReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverchargesReportDataCompletedEventArgs)

    ''' <summary>
    ''' GetOwner and GetOwners (next) differ by one letter but are unrelated types. Subscribing the
    ''' wrong handler fails at compile time only when the parameter types do not convert, so read
    ''' the args type in the handler signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOwnerCompletedEventHandler(ByVal sender As Object, ByVal e As GetOwnerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetOwnersCompletedEventHandler(ByVal sender As Object, ByVal e As GetOwnersCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetParentChildActivitiesSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetParentChildActivitiesSummaryCompletedEventArgs)

    ''' <summary>
    ''' This name uses Id where neighbouring types use ID. Source references compile either way
    ''' because Visual Basic ignores case, but string-based reflection lookups must match this
    ''' casing exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetParticipantIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetParticipantIdCompletedEventArgs)

    ''' <summary>
    ''' GetPathCostContainmentCertificationData and GetPathCostNeutralityData next share only the
    ''' GetPathCost prefix. Each has its own args class and its own event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPathCostContainmentCertificationDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPathCostContainmentCertificationDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPathCostNeutralityDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPathCostNeutralityDataCompletedEventArgs)

    ''' <summary>
    ''' The four GetPeerGroup delegates here (AssessmentOptions, MatchingPercentage, StructureData
    ''' and plain GetPeerGroups) are related by name only. A handler must be typed for the one event
    ''' it joins, or widen e to Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPeerGroupAssessmentOptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPeerGroupAssessmentOptionsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPeerGroupMatchingPercentageCompletedEventHandler(ByVal sender As Object, ByVal e As GetPeerGroupMatchingPercentageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPeerGroupStructureDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPeerGroupStructureDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPeerGroupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPeerGroupsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPrepaymentEditCostSavingReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPrepaymentEditCostSavingReportDataCompletedEventArgs)

    ''' <summary>
    ''' GetPreviousVendorPriceLists and GetPriceListDates next are different operations with
    ''' different args classes, even though both deal with price lists by name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPreviousVendorPriceListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPreviousVendorPriceListsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetPriceListDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriceListDatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetProbationCompletedEventHandler(ByVal sender As Object, ByVal e As GetProbationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetProfileOfVendorsDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetProfileOfVendorsDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetQuartersBasisDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuartersBasisDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedeemedFoodInstrumentsByVendorCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedeemedFoodInstrumentsByVendorCompletedEventArgs)

    ''' <summary>
    ''' GetRedeemptionChange is spelled differently from GetRedemptionData next and from the
    ''' GetRedemptionHistory types, so a search for one spelling will not find the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedeemptionChangeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedeemptionChangeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedemptionDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedemptionDataCompletedEventArgs)

    ''' <summary>
    ''' GetRedemptionHistory1 and GetRedemptionHistory (next) are distinct delegates, each paired
    ''' with its own args class. Keep the suffix exactly as written, because renaming either one
    ''' changes a public type name and every handler declaration that refers to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedemptionHistory1CompletedEventHandler(ByVal sender As Object, ByVal e As GetRedemptionHistory1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedemptionHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedemptionHistoryCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRedemptionVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedemptionVendorsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetReinstateCompletedEventHandler(ByVal sender As Object, ByVal e As GetReinstateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRescissionByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetRescissionByIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetResolvedComplaintCompletedEventHandler(ByVal sender As Object, ByVal e As GetResolvedComplaintCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRetailItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetailItemsCompletedEventArgs)

    ''' <summary>
    ''' GetReturnedComplianceBuyChecksBySerialNo and GetReturnedComplianceBuy (next) are separate
    ''' completion events with separate args types. A handler for one will not bind to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetReturnedComplianceBuyChecksBySerialNoCompletedEventHandler(ByVal sender As Object, ByVal e As GetReturnedComplianceBuyChecksBySerialNoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetReturnedComplianceBuyCompletedEventHandler(ByVal sender As Object, ByVal e As GetReturnedComplianceBuyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetReturnedFIByComplianceBuyReturnedIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetReturnedFIByComplianceBuyReturnedIdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetRoutineMonitoringReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoutineMonitoringReportListItemsCompletedEventArgs)

    ''' <summary>
    ''' GetSanction and GetSanctionPointTotal next are separate types. The PointTotal event carries
    ''' its own args class, and a handler for the sanction itself does not receive it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSanctionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSanctionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSanctionPointTotalCompletedEventHandler(ByVal sender As Object, ByVal e As GetSanctionPointTotalCompletedEventArgs)

    ''' <summary>
    ''' GetSavedHighRiskValues and the earlier GetHighRiskValues are distinct delegates with
    ''' distinct args classes. Attaching one handler to both requires widening e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSavedHighRiskValuesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSavedHighRiskValuesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetScheduledMonitoringVisitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetScheduledMonitoringVisitsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSecondDenialLetterReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As GetSecondDenialLetterReturnedCompletedEventArgs)

    ''' <summary>
    ''' GetSelectedVendorWithArea and GetSelectedVendorWithZone next differ only in the last word.
    ''' Each has its own args class, so check which event a handler is added to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSelectedVendorWithAreaCompletedEventHandler(ByVal sender As Object, ByVal e As GetSelectedVendorWithAreaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSelectedVendorWithZoneCompletedEventHandler(ByVal sender As Object, ByVal e As GetSelectedVendorWithZoneCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSignaturePageCompletedEventHandler(ByVal sender As Object, ByVal e As GetSignaturePageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSmallVolumeVendorReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmallVolumeVendorReportDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSpecialTrainingCompletedEventHandler(ByVal sender As Object, ByVal e As GetSpecialTrainingCompletedEventArgs)

    ''' <summary>
    ''' The five GetStamp types from here (Issuance, IssuanceFileListItems, Replacement, Returned
    ''' and Termination) are independent delegates. Each needs its own handler, or one handler with
    ''' e As Object that tests the args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStampIssuanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStampIssuanceCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStampIssuanceFileListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetStampIssuanceFileListItemsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStampReplacementCompletedEventHandler(ByVal sender As Object, ByVal e As GetStampReplacementCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStampReturnedCompletedEventHandler(ByVal sender As Object, ByVal e As GetStampReturnedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStampTerminationCompletedEventHandler(ByVal sender As Object, ByVal e As GetStampTerminationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStateRegistrationListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetStateRegistrationListItemsCompletedEventArgs)

    ''' <summary>
    ''' With AddressOf, the handler's parameter names do not matter, only their types and order. A
    ''' method declared (src As Object, args As GetStatementCompletedEventArgs) binds just as well
    ''' as one using sender and e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStatementCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatementCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetStoreTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetStoreTypesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetSubTabEventsFollowupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSubTabEventsFollowupsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTelephoneCallCompletedEventHandler(ByVal sender As Object, ByVal e As GetTelephoneCallCompletedEventArgs)

    ''' <summary>
    ''' GetTermDisqualification and GetTermDisqualifications (next) are different types that differ
    ''' only by the trailing s. Each one's e parameter has its own args class, so they are not
    ''' interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTermDisqualificationCompletedEventHandler(ByVal sender As Object, ByVal e As GetTermDisqualificationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTermDisqualificationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTermDisqualificationsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTerminatedVendorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTerminatedVendorsCompletedEventArgs)

    ''' <summary>
    ''' GetTipAnalysisCriteria, GetTipReportListItems and GetTipVendorInvestigation are three
    ''' separate events with three args classes. A Tip prefix in a handler name says nothing about
    ''' which one it binds to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTipAnalysisCriteriaCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipAnalysisCriteriaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTipReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipReportListItemsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTipVendorInvestigationCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipVendorInvestigationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTotalViolationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTotalViolationsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTrainingAttendedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrainingAttendedCompletedEventArgs)

    ''' <summary>
    ''' Each handler of this type is called once per raise of its event. A caller that starts the
    ''' operation twice should expect two invocations, one per completion, each with its own args
    ''' object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTrainingHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrainingHistoryCompletedEventArgs)

    ''' <summary>
    ''' GetTrainingScheduledByEventID, GetTrainingScheduled and GetTrainingScheduledListItems each
    ''' have their own delegate and args class. A handler must match the specific event it is added
    ''' to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTrainingScheduledByEventIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrainingScheduledByEventIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTrainingScheduledCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrainingScheduledCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetTrainingScheduledListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrainingScheduledListItemsCompletedEventArgs)

    ''' <summary>
    ''' GetUserSignature, GetSignaturePage and GetHasSignatureUserIDs are three unrelated delegates
    ''' despite sharing the word Signature. Each handler binds only to the event typed with its args
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetUserSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserSignatureCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetValidVendorStampsCompletedEventHandler(ByVal sender As Object, ByVal e As GetValidVendorStampsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorActivitySummaryReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorActivitySummaryReportDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorAgenciesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorAgenciesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorAverageSalesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorAverageSalesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorAvgMorePeerGroupAvgReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorAvgMorePeerGroupAvgReportDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorBillingStatementDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorBillingStatementDataCompletedEventArgs)

    ''' <summary>
    ''' A handler written as a lambda that ignores its arguments can use Sub() with no parameters,
    ''' since relaxation allows omitting both. Sub(s) with one parameter does not convert, because
    ''' the parameter list must be complete or empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorByCountyCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorByCountyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorCertificationStepsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorCertificationStepsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorClaimByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorClaimByIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorClinicAssociationCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorClinicAssociationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorCollectionByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorCollectionByIDCompletedEventArgs)

    ''' <summary>
    ''' Unlike sender, e arrives already typed as
    ''' GetVendorComplaintReportListItemsCompletedEventArgs, so a handler reads its members without
    ''' a cast. Widening e to Object in the handler signature brings that cast back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorComplaintReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorComplaintReportListItemsCompletedEventArgs)

    ''' <summary>
    ''' The declarations run in ordinal order of their names, which is why GetVendor comes after
    ''' GetVendorComplaintReportListItems: "Compla" sorts before "Comple". The compiler ignores
    ''' declaration order, so keeping this ordering only keeps regenerated copies easy to compare
    ''' line by line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>
    Public Delegate Sub GetVendorCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorCompletedEventArgs)

End Namespace
