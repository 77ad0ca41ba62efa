' Declares one public delegate type per completed service operation. Each takes an Object sender
' and an argument object whose type is named after the same operation and lives in
' WIC.ServiceAgents.ParticipantServices. The file holds no fields, state or method bodies; it only
' fixes the parameter lists that attached methods must match. Data moves one way: the code that
' invokes a delegate passes itself (or any object) as sender plus a filled argument object, and
' each attached method reads them. The only ordering the code implies is that a method runs only
' if it is attached before the delegate is invoked. Each delegate stands alone, so changing one
' signature leaves the others compiling.
Imports System.Xml.Serialization
Imports Wic.CaseloadMgmt
Imports Wic.ParticipantRepositoryComponents
Imports Wic.ParticipantServices
Imports Wic.ReferenceServices
Imports Wic.ProgramManagement
Imports Wic.PrintPackageComponents
Imports Wic.OrganizationServices

Namespace ParticipantServices

    ''' <summary>
    ''' Each delegate fixes the handler signature for one call's completion event: the sender first,
    ''' then an argument object whose class carries the same stem as the delegate. Delegates are
    ''' types, so every name in this file is public surface. Renaming one, or changing its argument
    ''' type, breaks every caller that declares a field, variable or AddHandler target of that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEducationTopicsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetEducationTopicsCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic ignores case in namespace names, so the imported Wic.ParticipantServices and
    ''' this WIC.ServiceAgents.ParticipantServices share one root namespace. Writing each argument
    ''' type in full keeps every parameter bound to the class declared in this namespace. A simple
    ''' name would clash if one of the imported Wic namespaces declared a class with the same name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetEnrolleesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetEnrolleesCompletedEventArgs)

    ''' <summary>
    ''' These delegates cannot stand in for one another, because each declares its own argument
    ''' class. A single method can serve several of these events only if its second parameter is
    ''' declared as a type that every one of those argument classes converts to. It can also serve
    ''' them if it takes no parameters at all, which Visual Basic's relaxed delegate conversion
    ''' allows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetExistingHouseholdsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetExistingHouseholdsCompletedEventArgs)

    ''' <summary>
    ''' The sender is typed Object on every delegate here. A handler that needs a specific type for
    ''' it must cast, and that cast is checked only at run time. The second parameter is already
    ''' typed, so reading it needs no cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFixedLocationListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetFixedLocationListItemsCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic identifiers ignore case, so GetFoodCategoriesCompletedEventHandler binds to
    ''' this type as well. A C# caller must match the CateGories capitals exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodCateGoriesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetFoodCateGoriesCompletedEventArgs)

    ''' <summary>
    ''' A Delegate Sub returns nothing, so an attached method cannot pass a value back to the code
    ''' that invoked it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetFoodInstrumentItemDetailsCompletedEventArgs)

    ''' <summary>
    ''' Both parameters are ByVal. A handler that assigns a new object to e changes only its own
    ''' copy, not the invoker's reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetGSChangeHouseholdIdCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetGSChangeHouseholdIdCompletedEventArgs)

    ''' <summary>
    ''' Callers bind to this delegate by the name exactly as written here. A search that uses only
    ''' part of the name may miss existing uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEventArgs)

    ''' <summary>
    ''' Attached methods run in the order they were attached. With three attached and the second
    ''' throwing, the third never runs for that invocation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHealthFacilitiesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHealthFacilitiesCompletedEventArgs)

    ''' <summary>
    ''' Attaching the same method twice makes it run twice per invocation. One RemoveHandler then
    ''' leaves one copy still attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHealthNotesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHealthNotesCompletedEventArgs)

    ''' <summary>
    ''' Partcipants is part of the name as declared. Case-insensitivity does not cover a different
    ''' letter sequence, so callers must use this exact spelling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHighRiskPartcipantsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHighRiskPartcipantsCompletedEventArgs)

    ''' <summary>
    ''' Shares the Partcipants spelling with the delegate above but has its own argument type, so a
    ''' handler for one cannot be attached to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHighRiskPartcipantsSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHighRiskPartcipantsSummaryCompletedEventArgs)

    ''' <summary>
    ''' GeneratedCodeAttribute is metadata only. It records the tool name and version and has no
    ''' effect on how the delegate is invoked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdAddressLabelsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdAddressLabelsCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler matches on both target object and method. AddressOf on the same method of the
    ''' same instance therefore detaches what AddHandler attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdAlertsCompletedEventArgs)

    ''' <summary>
    ''' The parameter names sender and e play no part in binding. A handler may name its parameters
    ''' anything, as long as the types fit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdChildrenCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdChildrenCompletedEventArgs)

    ''' <summary>
    ''' Several delegates here start with GetHousehold. A text search on that prefix finds all of
    ''' them, so search on the full name before editing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdCompletedEventArgs)

    ''' <summary>
    ''' Historys is the name as declared. A search for any other plural form will not find uses of
    ''' this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdHistorysCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdHistorysCompletedEventArgs)

    ''' <summary>
    ''' Declared at namespace level rather than nested in a class, so callers qualify it with the
    ''' namespace alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdIdChangesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdIdChangesCompletedEventArgs)

    ''' <summary>
    ''' A lambda such as Sub(s, a) attached to this type gets both parameter types inferred from
    ''' this signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetHouseholdMembersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetHouseholdMembersCompletedEventArgs)

    ''' <summary>
    ''' Delegate.Combine with this type and any other delegate type in the file throws
    ''' ArgumentException at run time, not at compile time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIncomeContactByDateCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetIncomeContactByDateCompletedEventArgs)

    ''' <summary>
    ''' Being Public lets any referencing assembly declare fields and parameters of this type.
    ''' Narrowing it to Friend would break those uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIncomeEligibilityAmountsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetIncomeEligibilityAmountsCompletedEventArgs)

    ''' <summary>
    ''' The ListItems form here and GetIneligibilityNotices below are separate types with separate
    ''' argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIneligibilityNoticeListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetIneligibilityNoticeListItemsCompletedEventArgs)

    ''' <summary>
    ''' Invoking a variable of this type that holds Nothing throws NullReferenceException.
    ''' RaiseEvent on an event with no handlers attached simply does nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIneligibilityNoticesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetIneligibilityNoticesCompletedEventArgs)

    ''' <summary>
    ''' The invoker may pass Nothing as sender. A handler that needs the raising object should test
    ''' for Nothing before using it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIneligibleMembersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetIneligibleMembersCompletedEventArgs)

    ''' <summary>
    ''' InitialContacts and the ReportData form below take separate argument types. Changing one
    ''' class leaves handlers of the other compiling unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetInitialContactsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetInitialContactsCompletedEventArgs)

    ''' <summary>
    ''' Two delegates wrapping the same method but of different types from this file do not compare
    ''' equal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetInitialContactsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetInitialContactsReportDataCompletedEventArgs)

    ''' <summary>
    ''' GetInvocationList returns the attached methods in order. An invoker can call each one
    ''' itself, so one handler's exception does not stop the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetInterviewAgencyPackageDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetInterviewAgencyPackageDataCompletedEventArgs)

    ''' <summary>
    ''' Delegate instances are immutable. Combining or removing returns a new delegate and leaves
    ''' the original unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetInterviewAgencyPackageEditPointCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetInterviewAgencyPackageEditPointCompletedEventArgs)

    ''' <summary>
    ''' Code that must treat all these delegates alike, such as a logger, has to fall back to the
    ''' base Delegate type and DynamicInvoke, which gives up compile-time checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetInvestigationResultsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetInvestigationResultsCompletedEventArgs)

    ''' <summary>
    ''' QUALATIA binds in Visual Basic under any casing. Case-sensitive languages and searches need
    ''' these exact capitals.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetQUALATIATransactionTypesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetQUALATIATransactionTypesCompletedEventArgs)

    ''' <summary>
    ''' LocalUseCaptions here and StateUseCaptions further down are unrelated types despite their
    ''' parallel names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLocalUseCaptionsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetLocalUseCaptionsCompletedEventArgs)

    ''' <summary>
    ''' A field of this type starts as Nothing until a method is assigned or combined into it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLocalUseCodesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetLocalUseCodesCompletedEventArgs)

    ''' <summary>
    ''' Visual Basic's relaxed conversion also lets a Function with matching parameters be attached
    ''' here. Its return value is discarded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLockedHouseholdsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetLockedHouseholdsCompletedEventArgs)

    ''' <summary>
    ''' Delegate types are NotInheritable. No class can derive from this one to add members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLowestUnservedPriorityCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetLowestUnservedPriorityCompletedEventArgs)

    ''' <summary>
    ''' DynamicInvoke on this type needs an array of exactly two elements of fitting types. A wrong
    ''' count or type fails only at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMailCitiesByLocationCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMailCitiesByLocationCompletedEventArgs)

    ''' <summary>
    ''' The Material delegates that follow all begin with GetMaterial. A search on that prefix alone
    ''' matches every one of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialCompletedEventArgs)

    ''' <summary>
    ''' This delegate and the next one differ only by the ByStatewicid suffix, and each has its own
    ''' argument class. A handler written for one is not a drop-in for the other's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialContactByStatewicidCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialContactByStatewicidCompletedEventArgs)

    ''' <summary>
    ''' An exception thrown inside an attached method reaches whoever invoked the delegate, not the
    ''' code that attached the method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialContactCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialContactCompletedEventArgs)

    ''' <summary>
    ''' IDByName here and NameByID below use the same words in reverse order, and they are separate
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialIDByNameCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialIDByNameCompletedEventArgs)

    ''' <summary>
    ''' Two delegates of this type are equal when they wrap the same method on the same target
    ''' object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialIDsInUseCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialIDsInUseCompletedEventArgs)

    ''' <summary>
    ''' To detach a lambda, keep the delegate created from it in a variable. Writing the same lambda
    ''' again creates a new delegate that RemoveHandler will not match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaterialNameByIDCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaterialNameByIDCompletedEventArgs)

    ''' <summary>
    ''' MaximumPriorityCode here and LowestUnservedPriority above are distinct types. A handler for
    ''' one cannot be attached to the other without a second method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaximumPriorityCodeCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMaximumPriorityCodeCompletedEventArgs)

    ''' <summary>
    ''' Clinic and Clinics differ by one letter and have separate argument types, so check which one
    ''' a handler targets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalClinicCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalClinicCompletedEventArgs)

    ''' <summary>
    ''' An AddHandler inside a loop attaches the method once per pass. Three passes make it run
    ''' three times per invocation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalClinicsCompletedEventArgs)

    ''' <summary>
    ''' A Public delegate may appear in other assemblies' signatures. Changing it requires those
    ''' assemblies to be rebuilt against the new type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalHomeListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalHomeListItemsCompletedEventArgs)

    ''' <summary>
    ''' ReportData here and RxExpirationReportData below are separate types, even though one name
    ''' contains the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalPrescriptionsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalPrescriptionsReportDataCompletedEventArgs)

    ''' <summary>
    ''' Neither parameter is Optional, so every Invoke or RaiseEvent for this type must supply both
    ''' values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalPrescriptionsRxExpirationReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalPrescriptionsRxExpirationReportDataCompletedEventArgs)

    ''' <summary>
    ''' This name differs from the one below only by a trailing s, and the two have separate
    ''' argument classes. Check which one an AddHandler line refers to before changing either
    ''' signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalProviderCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalProviderCompletedEventArgs)

    ''' <summary>
    ''' Invoking this delegate does not switch threads. Each attached method runs on the thread that
    ''' calls Invoke or RaiseEvent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMedicalProvidersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMedicalProvidersCompletedEventArgs)

    ''' <summary>
    ''' The invoker may also pass Nothing for e. This signature does not prevent that, so a handler
    ''' that reads e unchecked can throw NullReferenceException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberAddressCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberAddressCompletedEventArgs)

    ''' <summary>
    ''' MemberAlerts and HouseholdAlerts above are separate types. A handler for one cannot be
    ''' attached to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberAlertsCompletedEventArgs)

    ''' <summary>
    ''' GetMember is a prefix of every Member delegate nearby, so a search on this name alone
    ''' matches all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberCompletedEventArgs)

    ''' <summary>
    ''' MemberImage and MemberImageItems below are separate types. The shorter name is a prefix of
    ''' the longer one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberImageCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberImageCompletedEventArgs)

    ''' <summary>
    ''' A method with a Handles clause must still match this signature, or one that relaxed
    ''' conversion accepts. A mismatch is a compile error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberImageItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberImageItemsCompletedEventArgs)

    ''' <summary>
    ''' MemberIncomeContacts and IncomeContactByDate above are unrelated types despite the shared
    ''' income-contact wording.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberIncomeContactsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberIncomeContactsCompletedEventArgs)

    ''' <summary>
    ''' The ListItems suffix does not change the delegate's shape. It is still an Object sender plus
    ''' one typed argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMemberListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMemberListItemsCompletedEventArgs)

    ''' <summary>
    ''' MidCert here and MidCertification below are different stems. A search for one full form
    ''' misses the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMidCertAssessmentReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMidCertAssessmentReportDataCompletedEventArgs)

    ''' <summary>
    ''' A search for MidCert matches this delegate, the ReportData one above and the GetGetHousehold
    ''' one, which are three separate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMidCertificationAssessmentCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMidCertificationAssessmentCompletedEventArgs)

    ''' <summary>
    ''' A handler may detach itself inside its own body. Because invocation uses a snapshot, the
    ''' call in progress still runs the rest of its list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMoreParticipantInfoCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetMoreParticipantInfoCompletedEventArgs)

    ''' <summary>
    ''' DirectCast on sender throws InvalidCastException on a mismatch. TryCast returns Nothing
    ''' instead, which the handler must then test.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNextInterviewAgencyValueCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNextInterviewAgencyValueCompletedEventArgs)

    ''' <summary>
    ''' NextInterviewAgencyValue above and NextNutritionAssessmentValue here share a Next…Value
    ''' shape but are distinct types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNextNutritionAssessmentValueCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNextNutritionAssessmentValueCompletedEventArgs)

    ''' <summary>
    ''' The type exposes Invoke, and on the .NET Framework also BeginInvoke and EndInvoke, all built
    ''' from this parameter list, so changing it changes each of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNonParticipationRemainderNoticeListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNonParticipationRemainderNoticeListItemsCompletedEventArgs)

    ''' <summary>
    ''' Attaching an instance method keeps its object reachable while the delegate is alive. An
    ''' object attached and never detached lives as long as the raiser does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNutritionAssessmentContactsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNutritionAssessmentContactsCompletedEventArgs)

    ''' <summary>
    ''' Exists, HasRiskFactors and MismatchesCertification share the NutritionAssessment stem but
    ''' not argument types. Read the stem after it before reusing a handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNutritionAssessmentExistsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNutritionAssessmentExistsCompletedEventArgs)

    ''' <summary>
    ''' One method attached to several raisers of this type runs once per raise, each time with that
    ''' raiser as sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNutritionAssessmentHasRiskFactorsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNutritionAssessmentHasRiskFactorsCompletedEventArgs)

    ''' <summary>
    ''' Because handlers return nothing, a handler that computes a value must store it in shared
    ''' state, or in a writable member of e if one exists, for later code to see.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNutritionAssessmentMismatchesCertificationCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNutritionAssessmentMismatchesCertificationCompletedEventArgs)

    ''' <summary>
    ''' AddressOf Me.Method binds this instance only. The same method on another instance of the
    ''' class is a separate entry in the invocation list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetNutritionAssessmentQuickViewCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetNutritionAssessmentQuickViewCompletedEventArgs)

    ''' <summary>
    ''' OldHouseholdId, GSChangeHouseholdId and HouseholdIdChanges all mention household IDs, yet
    ''' each is a separate type with its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOldHouseholdIdCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOldHouseholdIdCompletedEventArgs)

    ''' <summary>
    ''' Delegate.Combine of two delegates of this type yields one that calls the first operand's
    ''' methods first, then the second's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOnsiteListCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOnsiteListCompletedEventArgs)

    ''' <summary>
    ''' GetOrganization and GetProgramOrganizations are separate types, even though one name ends
    ''' with a plural of the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOrganizationCompletedEventArgs)

    ''' <summary>
    ''' HouseHold has a capital H here. Visual Basic accepts any casing, but C# callers and
    ''' case-sensitive searches need it exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOtherHouseHoldMembersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOtherHouseHoldMembersCompletedEventArgs)

    ''' <summary>
    ''' OtherReferralContacts and ReferralContacts below are separate types. A search for the
    ''' shorter name also matches this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOtherReferralContactsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOtherReferralContactsCompletedEventArgs)

    ''' <summary>
    ''' OutreachAgencies and ReferringAgencies are distinct types, so handlers are not shared
    ''' between them through e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetOutreachAgenciesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetOutreachAgenciesCompletedEventArgs)

    ''' <summary>
    ''' Many delegates start with GetParticipant. A search on this exact full name is needed to find
    ''' uses of this one alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantCompletedEventArgs)

    ''' <summary>
    ''' A lambda attached here keeps any captured local variables alive for as long as the delegate
    ''' stays attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantInsurancesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantInsurancesCompletedEventArgs)

    ''' <summary>
    ''' The signature carries nothing beyond sender and e. Any success or failure detail a handler
    ''' reads has to come through those two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantSummaryInfoCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantSummaryInfoCompletedEventArgs)

    ''' <summary>
    ''' These delegates are not generic, so no In or Out variance lets one type stand in for
    ''' another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantWithAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantWithAlertsCompletedEventArgs)

    ''' <summary>
    ''' ForBatch here and ForBatchPreprocess below are separate types. The longer name contains this
    ''' one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantsForBatchCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantsForBatchCompletedEventArgs)

    ''' <summary>
    ''' Handlers wired by Handles attach when their WithEvents field is assigned. Setting that field
    ''' to Nothing detaches them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipantsForBatchPreprocessCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipantsForBatchPreprocessCompletedEventArgs)

    ''' <summary>
    ''' A method declared for EventHandler(Of T) can still be attached here through AddressOf,
    ''' because AddressOf builds a delegate of the target type whenever the parameters fit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetParticipationVsEnrollmentReportCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetParticipationVsEnrollmentReportCompletedEventArgs)

    ''' <summary>
    ''' PeerCounselorReferrals, Referrals and WicReferrals all end in Referrals but are unrelated
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPeerCounselorReferralsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPeerCounselorReferralsCompletedEventArgs)

    ''' <summary>
    ''' The ListItems suffix recurs on many delegates in this file, and each has its own argument
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPendingCertificationListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPendingCertificationListItemsCompletedEventArgs)

    ''' <summary>
    ''' PendingTerminationNotice, its ListItems form and TerminationNoticeListItems are three
    ''' distinct types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPendingTerminationNoticeCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPendingTerminationNoticeCompletedEventArgs)

    ''' <summary>
    ''' A handler written as an Async Sub returns at its first Await. The invoker then moves on
    ''' before the handler's remaining work is done.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPendingTerminationNoticeListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPendingTerminationNoticeListItemsCompletedEventArgs)

    ''' <summary>
    ''' PossibleChildren and PossibleMothers below share a prefix but take separate argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPossibleChildrenCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPossibleChildrenCompletedEventArgs)

    ''' <summary>
    ''' Methods can be attached from any number of places. The invoker sees how many only by
    ''' inspecting the invocation list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPossibleMothersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPossibleMothersCompletedEventArgs)

    ''' <summary>
    ''' The four Postpartum delegates that start here each name a distinct argument class. A handler
    ''' shared among them has to take a parameter type all four classes convert to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPostpartumByStatewicidCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPostpartumByStatewicidCompletedEventArgs)

    ''' <summary>
    ''' This plain name is a prefix of the other Postpartum names, so a search for it matches all of
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPostpartumCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPostpartumCompletedEventArgs)

    ''' <summary>
    ''' A delegate wrapping a Shared method has Target equal to Nothing. Code that inspects Target
    ''' must allow for that.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPostpartumIdCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPostpartumIdCompletedEventArgs)

    ''' <summary>
    ''' Every attached method receives the same e reference. Changes one handler makes to writable
    ''' members of e are visible to the handlers after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPostpartumInfantsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPostpartumInfantsCompletedEventArgs)

    ''' <summary>
    ''' The three potential-duplicate delegates from here on are separate types with separate
    ''' argument classes. Attaching a handler for the ByKey form to the ByStateWicIDs event, or the
    ''' reverse, needs its own matching method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPotentialDuplicateParticipantsByKeyCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPotentialDuplicateParticipantsByKeyCompletedEventArgs)

    ''' <summary>
    ''' StateWicIDs here and Statewicid elsewhere differ in case and in the trailing s. Visual Basic
    ''' ignores the case but not the extra letter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventArgs)

    ''' <summary>
    ''' The plain name is a prefix of the ByKey and ByStateWicIDs forms above, so a search on it
    ''' matches all three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPotentialDuplicateParticipantsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPotentialDuplicateParticipantsCompletedEventArgs)

    ''' <summary>
    ''' The ByStatewicid form and the plain form below each take their own argument class, as with
    ''' the Material and Postpartum pairs above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPregnancyByStatewicidCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPregnancyByStatewicidCompletedEventArgs)

    ''' <summary>
    ''' A search for GetPregnancy also matches the ByStatewicid form above. Use the full name to
    ''' find this one alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPregnancyCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPregnancyCompletedEventArgs)

    ''' <summary>
    ''' Previous…Answers does not begin with GetNutritionAssessment, so a search on that prefix
    ''' misses this delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPreviousNutritionAssessmentAnswersCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPreviousNutritionAssessmentAnswersCompletedEventArgs)

    ''' <summary>
    ''' PrinterTrayHexValue and PrinterTrayRAWKIND below share a prefix but are separate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPrinterTrayHexValueCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPrinterTrayHexValueCompletedEventArgs)

    ''' <summary>
    ''' RAWKIND binds in Visual Basic under any casing. Case-sensitive callers need these capitals
    ''' exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPrinterTrayRAWKINDCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPrinterTrayRAWKINDCompletedEventArgs)

    ''' <summary>
    ''' The delegate itself does no thread marshalling. A handler that must run on a particular
    ''' thread has to arrange that itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPrintersForGivenStateCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPrintersForGivenStateCompletedEventArgs)

    ''' <summary>
    ''' PriorityWICStatusReferences and RiskFactorReferences both end in References but are
    ''' unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetPriorityWICStatusReferencesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetPriorityWICStatusReferencesCompletedEventArgs)

    ''' <summary>
    ''' ProgramOrganizations, StatePrograms and ReferralPrograms all mention programs, yet each
    ''' takes its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetProgramOrganizationsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetProgramOrganizationsCompletedEventArgs)

    ''' <summary>
    ''' A search for GetProxyData matches both the plain and HHChange forms below, but not this DOB
    ''' form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetProxyDOBCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetProxyDOBCompletedEventArgs)

    ''' <summary>
    ''' Delegate.Remove of the last attached method returns Nothing, so a stored field of this type
    ''' becomes Nothing after the final removal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetProxyDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetProxyDataCompletedEventArgs)

    ''' <summary>
    ''' Changing GetProxyDataCompletedEventArgs does not affect this delegate, whose argument type
    ''' is separate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetProxyDataHHChangeCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetProxyDataHHChangeCompletedEventArgs)

    ''' <summary>
    ''' A search for ReferralContacts also finds the OtherReferralContacts delegate above. The two
    ''' are unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReferralContactsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReferralContactsCompletedEventArgs)

    ''' <summary>
    ''' With Option Strict On, callers get compile-time checks on e's type. A late-bound Invoke
    ''' under Option Strict Off defers those checks to run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReferralItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReferralItemsCompletedEventArgs)

    ''' <summary>
    ''' A method in a Module can be attached here. Like a Shared method, it has no instance target.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReferralProgramsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReferralProgramsCompletedEventArgs)

    ''' <summary>
    ''' Referrals is a suffix of PeerCounselorReferrals and WicReferrals, so a search on the shorter
    ''' name matches all three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReferralsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReferralsCompletedEventArgs)

    ''' <summary>
    ''' Delegates wrapping the same method on two different objects are not equal. RemoveHandler for
    ''' one leaves the other attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReferringAgenciesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReferringAgenciesCompletedEventArgs)

    ''' <summary>
    ''' ReportParticipationListData and ParticipationVsEnrollmentReport both mention participation
    ''' and reports but are unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetReportParticipationListDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetReportParticipationListDataCompletedEventArgs)

    ''' <summary>
    ''' A case-sensitive search for RiskFactor misses HasChangeInRiskfactors. A case-insensitive
    ''' search finds it along with this delegate and HasRiskFactors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRiskFactorReferencesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetRiskFactorReferencesCompletedEventArgs)

    ''' <summary>
    ''' SecondaryEducationTopics, EducationTopics and WorkOnSiteEducationTopics share a suffix but
    ''' each has its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetSecondaryEducationTopicsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetSecondaryEducationTopicsCompletedEventArgs)

    ''' <summary>
    ''' One method may be attached to events of this type on several raisers. The sender argument is
    ''' then what tells those raisers apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetSignatureCompletedEventArgs)

    ''' <summary>
    ''' A Private method can be attached from inside its own class. The delegate can then call it
    ''' from anywhere it is invoked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStaffActivityReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetStaffActivityReportDataCompletedEventArgs)

    ''' <summary>
    ''' When a handler throws, the effects of handlers that already ran stay in place. Nothing in
    ''' this type rolls them back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStateProfileCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetStateProfileCompletedEventArgs)

    ''' <summary>
    ''' StatePrograms and GetProgramOrganizations share the word Program but are unrelated types
    ''' here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStateProgramsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetStateProgramsCompletedEventArgs)

    ''' <summary>
    ''' StateUseCaptions and LocalUseCaptions above are parallel names with separate argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStateUseCaptionsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetStateUseCaptionsCompletedEventArgs)

    ''' <summary>
    ''' TerminationNoticeListItems and PendingTerminationNoticeListItems above differ by the Pending
    ''' prefix, and each is its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetTerminationNoticeListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetTerminationNoticeListItemsCompletedEventArgs)

    ''' <summary>
    ''' USDAData binds in Visual Basic under any casing. C# callers need these capitals exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetUSDADataCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetUSDADataCompletedEventArgs)

    ''' <summary>
    ''' WIC is in capitals here but written as Wic in other names. Visual Basic identifiers ignore
    ''' the difference; case-sensitive searches do not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWICBankingImageCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWICBankingImageCompletedEventArgs)

    ''' <summary>
    ''' WaitingListActivationListItems and WaitingListItems below are separate types. The shorter
    ''' name is not a prefix of the longer one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWaitingListActivationListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWaitingListActivationListItemsCompletedEventArgs)

    ''' <summary>
    ''' WaitingListItems and WaitingPriorities below share only the Waiting prefix and take separate
    ''' argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWaitingListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWaitingListItemsCompletedEventArgs)

    ''' <summary>
    ''' Removing a method that was never attached raises no error and leaves the invocation list
    ''' unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWaitingPrioritiesCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWaitingPrioritiesCompletedEventArgs)

    ''' <summary>
    ''' The digits are part of the declared name, so any reference must include them exactly as
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWicParticipationPerFNS798CompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWicParticipationPerFNS798CompletedEventArgs)

    ''' <summary>
    ''' A method attached while an invocation is in progress first runs on the next invocation, not
    ''' the current one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWicReferralsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWicReferralsCompletedEventArgs)

    ''' <summary>
    ''' OnSite here and Onsite in GetOnsiteList match case-insensitively, but the two delegates are
    ''' still unrelated types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetWorkOnSiteEducationTopicsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetWorkOnSiteEducationTopicsCompletedEventArgs)

    ''' <summary>
    ''' XferHistory and HouseholdHistorys both concern history, yet they are separate types with
    ''' separate argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetXferHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.GetXferHistoryCompletedEventArgs)

    ''' <summary>
    ''' The delegates from here to the end of the file keep the same shape as the Get delegates
    ''' above: an Object sender and one typed argument object. They need no different handling when
    ''' they are attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasChangeInRiskfactorsCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.HasChangeInRiskfactorsCompletedEventArgs)

    ''' <summary>
    ''' The signature fixes only e's type. Whatever a handler reads about outstanding checks depends
    ''' on that argument type, not on this delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasOutstandingChecksCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.HasOutstandingChecksCompletedEventArgs)

    ''' <summary>
    ''' The name starts with Household, not GetHousehold, so searches for the Get-prefixed household
    ''' names skip it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HouseholdHasAnActiveCertificationCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.HouseholdHasAnActiveCertificationCompletedEventArgs)

    ''' <summary>
    ''' The only Insert delegate here. Like the Get delegates it returns nothing, so any inserted
    ''' result can reach handlers only through e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub InsertNewParticipantAndReturnDCNCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.InsertNewParticipantAndReturnDCNCompletedEventArgs)

    ''' <summary>
    ''' A delegate added after this one would be independent of all the others. Nothing in this
    ''' namespace enumerates or registers these types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub IsEBTHouseholdAccountStatusActiveCompletedEventHandler(ByVal sender As Object, ByVal e As WIC.ServiceAgents.ParticipantServices.IsEBTHouseholdAccountStatusActiveCompletedEventArgs)

End Namespace
