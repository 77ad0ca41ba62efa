' Defines, in the SystemServices namespace, delegate types in the sender-and-args shape, one per
' service operation, each bound to its own args class and returning nothing. No state or logic
' lives here. The types only fix the signature a subscriber must match, so any outcome reaches the
' subscriber through the e object alone. A subscriber writes a Sub with matching parameters and
' attaches it with AddHandler or Handles. One delegate binds to the base AsyncCompletedEventArgs
' from System.ComponentModel, and every other one binds to a named args type. Option Strict Off
' here applies to every declaration in the file and relaxes how handlers are matched to these
' signatures.
Option Strict Off
Option Explicit On


Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Web.Services.Description
Imports System
Imports Wic.Common
Imports Wic.Common.CommonDataLib
Imports System.ComponentModel
Imports System.Web.Caching

Namespace SystemServices

    ''' <summary>
    ''' This file runs under Option Strict Off, so AddHandler also accepts a handler whose e
    ''' parameter is narrower than the declared args type. That mismatch compiles without complaint
    ''' and surfaces only when the event is raised, as an invalid cast. Keep handler signatures
    ''' exactly as declared so such errors still appear at compile time.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub AddGranteeClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As AddGranteeClinicsCompletedEventArgs)

    ''' <summary>
    ''' AreClinicsOnline has its own args type, separate from the one for IsClinicOnline further
    ''' down, so a handler written for the single-clinic delegate cannot be attached here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub AreClinicsOnlineCompletedEventHandler(ByVal sender As Object, ByVal e As AreClinicsOnlineCompletedEventArgs)

    ''' <summary>
    ''' The sender arrives typed as Object, so code that reads members of the raising object must
    ''' cast it. Under Option Strict Off a late-bound call on sender also compiles, but it fails
    ''' only at run time if the member is missing.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub ClearExceptionLogsCompletedEventHandler(ByVal sender As Object, ByVal e As ClearExceptionLogsCompletedEventArgs)

    ''' <summary>
    ''' DeleteAgency and DeleteOutreachAgency are distinct delegates with distinct args types.
    ''' Swapping them in an AddHandler call gives a type mismatch.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteAgencyCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAgencyCompletedEventArgs)

    ''' <summary>
    ''' DeleteCountyCityByZip and the DeleteCounty delegate below share a prefix but bind different
    ''' args types, so one handler cannot serve both.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteCountyCityByZipCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCountyCityByZipCompletedEventArgs)

    ''' <summary>
    ''' Because the delegate is a Sub, a handler cannot return a value to the raiser. Anything the
    ''' subscriber needs from the call is read from e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteCountyCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCountyCompletedEventArgs)

    ''' <summary>
    ''' A handler attached twice with AddHandler is invoked twice per raise. Detaching needs
    ''' RemoveHandler with the same method on the same instance, once for each attach.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteGranteeClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteGranteeClinicsCompletedEventArgs)

    ''' <summary>
    ''' Unlike the delete handlers around it, this one receives the base AsyncCompletedEventArgs,
    ''' with no result to read. Success is known only when e.Error is Nothing and e.Cancelled is
    ''' False. Code copied from a neighbouring delete handler that reads a result member will not
    ''' compile against this type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteHighRiskVolumeScoreCompletedEventHandler(ByVal sender As Object, ByVal e As Global.System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' DeleteLegalMunicipality and DeleteLocalMunicipality differ in one word and in args type, so
    ''' each needs its own handler.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteLegalMunicipalityCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLegalMunicipalityCompletedEventArgs)

    ''' <summary>
    ''' Relaxed delegate conversion in Visual Basic lets a handler omit both parameters entirely.
    ''' That suits a subscriber that only needs to know the event fired, but such a handler then has
    ''' no access to e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteLocalMunicipalityCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLocalMunicipalityCompletedEventArgs)

    ''' <summary>
    ''' Handlers run in the order they were attached. If one throws, the exception propagates to the
    ''' code that raised the event, and handlers attached after it do not run.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteOutreachAgencyCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOutreachAgencyCompletedEventArgs)

    ''' <summary>
    ''' DeleteReferenceDictionaryItem sits beside the two SaveReferenceDictionaryItem delegates
    ''' further down, and all three carry different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteReferenceDictionaryItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReferenceDictionaryItemCompletedEventArgs)

    ''' <summary>
    ''' DeleteServiceSite shares no args type with GetServiceSite or SaveServiceSite, so deleting,
    ''' reading and saving a service site each need their own handler.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteServiceSiteCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteServiceSiteCompletedEventArgs)

    ''' <summary>
    ''' GetAddress is distinct from LookupAddress, GetSharedAddresses and SaveAddress below.
    ''' Matching on the word Address alone picks the wrong args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressCompletedEventArgs)

    ''' <summary>
    ''' GetAddressCrossRef and GetAddressCrossRefs differ only by the trailing s, yet each takes its
    ''' own args type. Under this file's relaxed checking, attaching the wrong handler may compile
    ''' and fail only at run time.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAddressCrossRefCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressCrossRefCompletedEventArgs)

    ''' <summary>
    ''' Being Public and declared at namespace level rather than nested in a class, this type is
    ''' reached from other code by qualifying it with SystemServices.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAddressCrossRefsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressCrossRefsCompletedEventArgs)

    ''' <summary>
    ''' The ByContactType variant binds its own args type, not the one for
    ''' GetAddressesAndContactsDataSet on the next declaration, so a handler for that delegate will
    ''' not attach here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAddressesAndContactsDataSetByContactTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressesAndContactsDataSetByContactTypeCompletedEventArgs)

    ''' <summary>
    ''' GetAddressesAndContactsDataSet and SaveAddressesAndContacts share a name stem but use
    ''' separate args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAddressesAndContactsDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetAddressesAndContactsDataSetCompletedEventArgs)

    ''' <summary>
    ''' GetAgency and GetAgencyInfo on the next declaration are separate types, so choose by the
    ''' call actually started.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAgencyCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyCompletedEventArgs)

    ''' <summary>
    ''' Nothing in this file relates GetAgencyInfo's args type to the one for GetAgency.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAgencyInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetAgencyInfoCompletedEventArgs)

    ''' <summary>
    ''' GetAllClinics, GetAllGranteeClinics and GetClinicStaffMembers each carry a separate args
    ''' type even though all three names concern clinics.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAllClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllClinicsCompletedEventArgs)

    ''' <summary>
    ''' GetAllCountyCityByZip shares its name stem with the Save and Delete CountyCityByZip
    ''' delegates, and all three bind different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAllCountyCityByZipCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllCountyCityByZipCompletedEventArgs)

    ''' <summary>
    ''' GranteeClinics appears in the Add, Delete and GetAll delegates, each with its own args type.
    ''' A handler for one of them cannot be reused for the others.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAllGranteeClinicsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllGranteeClinicsCompletedEventArgs)

    ''' <summary>
    ''' GetAllHighRiskVolumeScores uses a named args type, unlike the delete delegate for high-risk
    ''' volume scores, which takes the base AsyncCompletedEventArgs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAllHighRiskVolumeScoresCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllHighRiskVolumeScoresCompletedEventArgs)

    ''' <summary>
    ''' Attaching through Handles requires the source to be declared WithEvents. AddHandler works on
    ''' any reference, but the source keeps a reference to the subscriber until RemoveHandler runs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetClinicStaffMembersCompletedEventHandler(ByVal sender As Object, ByVal e As GetClinicStaffMembersCompletedEventArgs)

    ''' <summary>
    ''' GetCommunicationData and SaveCommunicationData share a name stem but not an args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetCommunicationDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommunicationDataCompletedEventArgs)

    ''' <summary>
    ''' GetContact, GetContactsByName and LookupContacts are three separate delegate types. Both the
    ''' plural and the verb decide which args type applies.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetContactCompletedEventHandler(ByVal sender As Object, ByVal e As GetContactCompletedEventArgs)

    ''' <summary>
    ''' GetContactCrossRef and GetContactCrossRefs, like the address pair above, have distinct args
    ''' types despite near-identical names. Check the plural when wiring handlers.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetContactCrossRefCompletedEventHandler(ByVal sender As Object, ByVal e As GetContactCrossRefCompletedEventArgs)

    ''' <summary>
    ''' The relaxed checking of this file does not carry over to subscribers. A subscriber in a file
    ''' with Option Strict On gets a compile-time error for a mismatched e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetContactCrossRefsCompletedEventHandler(ByVal sender As Object, ByVal e As GetContactCrossRefsCompletedEventArgs)

    ''' <summary>
    ''' Under relaxed conversion, a handler may declare e as any type that e's class widens to, such
    ''' as Object. It then loses typed access to the members specific to this call.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetContactsByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetContactsByNameCompletedEventArgs)

    ''' <summary>
    ''' GetCountyInfo, SaveCounty and DeleteCounty are three separate delegate types with three args
    ''' types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetCountyInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountyInfoCompletedEventArgs)

    ''' <summary>
    ''' GetCurrentCommunicationTemplates is separate from GetCommunicationData, and the two are not
    ''' interchangeable in AddHandler.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetCurrentCommunicationTemplatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentCommunicationTemplatesCompletedEventArgs)

    ''' <summary>
    ''' GetCurrentSurveyId, GetSurveyQuestions and the three SaveSurvey delegates at the end of the
    ''' file each bind a separate args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetCurrentSurveyIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentSurveyIdCompletedEventArgs)

    ''' <summary>
    ''' GetDatabaseVersionTable, GetTables and GetTableFields are separate types, so their similar
    ''' names give no shared handler.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetDatabaseVersionTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatabaseVersionTableCompletedEventArgs)

    ''' <summary>
    ''' GetEventLogItems and SaveEventLogItem further down have different args types, and the
    ''' singular and plural split matters here too.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetEventLogItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventLogItemsCompletedEventArgs)

    ''' <summary>
    ''' GetExceptionLogs, ClearExceptionLogs and SaveExceptionLog each have their own args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetExceptionLogsCompletedEventHandler(ByVal sender As Object, ByVal e As GetExceptionLogsCompletedEventArgs)

    ''' <summary>
    ''' GetGrantee and SaveGrantee are distinct from the three GranteeClinics delegates.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetGranteeCompletedEventHandler(ByVal sender As Object, ByVal e As GetGranteeCompletedEventArgs)

    ''' <summary>
    ''' GetLocalRefData and GetLocalRefDataTable are separate delegates with separate args types. A
    ''' handler written for one cannot be reused for the other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetLocalRefDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocalRefDataCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler compares both the target and the method, so a lambda written inline in
    ''' AddHandler cannot be removed later by writing the same lambda again. Keep the delegate in a
    ''' variable instead.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetLocalRefDataTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocalRefDataTableCompletedEventArgs)

    ''' <summary>
    ''' Because e is declared ByVal, a handler that assigns a new object to e changes only its own
    ''' copy of the reference. The raiser and any later handlers still see the original.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetMaxRequestLengthCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxRequestLengthCompletedEventArgs)

    ''' <summary>
    ''' GetOnlyZipCodes and GetAllCountyCityByZip bind different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOnlyZipCodesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOnlyZipCodesCompletedEventArgs)

    ''' <summary>
    ''' GetOutreachAgencies shares its name stem with the Save and Delete OutreachAgency delegates,
    ''' and all three types differ.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOutreachAgenciesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutreachAgenciesCompletedEventArgs)

    ''' <summary>
    ''' The GeneratedCodeAttribute on each declaration marks it as produced by a tool, which lets
    ''' code analysis tools skip it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetProcessControlInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcessControlInfoCompletedEventArgs)

    ''' <summary>
    ''' GetQuestionaireComments and GetQuestionaireSummary differ in args type. Searches for
    ''' handlers must use the spelling as written here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetQuestionaireCommentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuestionaireCommentsCompletedEventArgs)

    ''' <summary>
    ''' GetQuestionaireSummary has its own args type, separate from the comments delegate above it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetQuestionaireSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuestionaireSummaryCompletedEventArgs)

    ''' <summary>
    ''' GetReferenceDictionaryCategories and GetReferenceDictionaryItems on the next declaration
    ''' bind separate args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetReferenceDictionaryCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReferenceDictionaryCategoriesCompletedEventArgs)

    ''' <summary>
    ''' Besides this read delegate, the save and delete delegates for reference dictionary items add
    ''' three more separate args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetReferenceDictionaryItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetReferenceDictionaryItemsCompletedEventArgs)

    ''' <summary>
    ''' GetReportData and GetReportDefinition on the next declaration are separate delegates, so a
    ''' subscriber listening to both needs two handlers.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportDataCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetReportDefinitionCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportDefinitionCompletedEventArgs)

    ''' <summary>
    ''' GetServiceSite is singular, and the plural variants below it have different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetServiceSiteCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSiteCompletedEventArgs)

    ''' <summary>
    ''' The four GetServiceSites variants each have their own args type. A shared handler for all of
    ''' them would need e declared as a common base type, which then hides each call's specific
    ''' result.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetServiceSitesByCheckedOutCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSitesByCheckedOutCompletedEventArgs)

    ''' <summary>
    ''' GetServiceSites takes neither the ByCheckedOut args type above it nor the ForUser args type
    ''' below it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetServiceSitesCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSitesCompletedEventArgs)

    ''' <summary>
    ''' GetServiceSitesForUser has its own args type, so a handler for GetServiceSites does not
    ''' attach here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetServiceSitesForUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSitesForUserCompletedEventArgs)

    ''' <summary>
    ''' GetSharedAddresses is separate from GetAddress and LookupAddress.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetSharedAddressesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSharedAddressesCompletedEventArgs)

    ''' <summary>
    ''' Invoking a delegate variable that holds Nothing throws NullReferenceException, while
    ''' RaiseEvent with no handlers attached does nothing. Code that calls through a field of this
    ''' type must check it first.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetSprocDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetSprocDataSetCompletedEventArgs)

    ''' <summary>
    ''' GetStateProfile and GetUserProfile below bind different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetStateProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetStateProfileCompletedEventArgs)

    ''' <summary>
    ''' GetSurveyQuestions and SaveSurveyQuestionaire are separate delegates with separate args
    ''' types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetSurveyQuestionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSurveyQuestionsCompletedEventArgs)

    ''' <summary>
    ''' GetTableFields and GetTables on the next declaration differ in args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetTableFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTableFieldsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetTablesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTablesCompletedEventArgs)

    ''' <summary>
    ''' GetUpdateManifest binds its own args type, and no other delegate in this file shares it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetUpdateManifestCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateManifestCompletedEventArgs)

    ''' <summary>
    ''' SecurityServices also declares a delegate named GetUserProfileCompletedEventHandler. This
    ''' one is a different type bound to this namespace's args class, so the two are not
    ''' interchangeable. Any file importing both namespaces must qualify the name.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetUserProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserProfileCompletedEventArgs)

    ''' <summary>
    ''' GetVendorContactDataByCrossRefID is distinct from GetContactCrossRef and
    ''' GetContactCrossRefs, despite the overlap in their names.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetVendorContactDataByCrossRefIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorContactDataByCrossRefIDCompletedEventArgs)

    ''' <summary>
    ''' IsClinicOnline and AreClinicsOnline near the top of the file use different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub IsClinicOnlineCompletedEventHandler(ByVal sender As Object, ByVal e As IsClinicOnlineCompletedEventArgs)

    ''' <summary>
    ''' IsClinicsUsedByAnotherUser has its own args type, separate from the other clinic delegates.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub IsClinicsUsedByAnotherUserCompletedEventHandler(ByVal sender As Object, ByVal e As IsClinicsUsedByAnotherUserCompletedEventArgs)

    ''' <summary>
    ''' LogoffUsers binds its own args type, so a handler for another delegate cannot be attached to
    ''' it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub LogoffUsersCompletedEventHandler(ByVal sender As Object, ByVal e As LogoffUsersCompletedEventArgs)

    ''' <summary>
    ''' LookupAddress and GetAddress are separate delegates with separate args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub LookupAddressCompletedEventHandler(ByVal sender As Object, ByVal e As LookupAddressCompletedEventArgs)

    ''' <summary>
    ''' LookupContacts differs in args type from GetContactsByName and GetContact.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub LookupContactsCompletedEventHandler(ByVal sender As Object, ByVal e As LookupContactsCompletedEventArgs)

    ''' <summary>
    ''' RecordStaffActivity shares no args type with GetClinicStaffMembers.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub RecordStaffActivityCompletedEventHandler(ByVal sender As Object, ByVal e As RecordStaffActivityCompletedEventArgs)

    ''' <summary>
    ''' SaveAddress, SaveAddressRecord and SaveAddressCrossRefRecord are three different calls with
    ''' three different args types, even though their names overlap.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveAddressCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAddressCompletedEventArgs)

    ''' <summary>
    ''' SaveAddressCrossRefRecord uses a different args type from GetAddressCrossRef and
    ''' GetAddressCrossRefs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveAddressCrossRefRecordCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAddressCrossRefRecordCompletedEventArgs)

    ''' <summary>
    ''' SaveAddressRecord has its own args type, separate from SaveAddress above it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveAddressRecordCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAddressRecordCompletedEventArgs)

    ''' <summary>
    ''' SaveAddressesAndContacts is a separate type from GetAddressesAndContactsDataSet.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveAddressesAndContactsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAddressesAndContactsCompletedEventArgs)

    ''' <summary>
    ''' SaveAgency uses a different args type from SaveOutreachAgency.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveAgencyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveAgencyCompletedEventArgs)

    ''' <summary>
    ''' SaveCommunicationData has its own args type, separate from GetCommunicationData.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveCommunicationDataCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCommunicationDataCompletedEventArgs)

    ''' <summary>
    ''' SaveContact differs in args type from GetContact.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveContactCompletedEventArgs)

    ''' <summary>
    ''' SaveCountyCityByZip is separate from SaveCounty on the next declaration.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveCountyCityByZipCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCountyCityByZipCompletedEventArgs)

    ''' <summary>
    ''' SaveCounty has its own args type, separate from GetCountyInfo and DeleteCounty.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveCountyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCountyCompletedEventArgs)

    ''' <summary>
    ''' SaveEventLogItem is singular, and GetEventLogItems uses a different args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveEventLogItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEventLogItemCompletedEventArgs)

    ''' <summary>
    ''' SaveExceptionLog is singular, while GetExceptionLogs and ClearExceptionLogs take their own
    ''' args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveExceptionLogCompletedEventHandler(ByVal sender As Object, ByVal e As SaveExceptionLogCompletedEventArgs)

    ''' <summary>
    ''' SaveGrantee has its own args type, separate from GetGrantee.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveGranteeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGranteeCompletedEventArgs)

    ''' <summary>
    ''' SaveHighRiskVolumeScore binds a named args type, while the delete delegate for the same
    ''' scores binds only the base AsyncCompletedEventArgs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveHighRiskVolumeScoreCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHighRiskVolumeScoreCompletedEventArgs)

    ''' <summary>
    ''' SaveLegalMunicipality and SaveLocalMunicipality differ in one word and in args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveLegalMunicipalityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLegalMunicipalityCompletedEventArgs)

    ''' <summary>
    ''' SaveLocalMunicipality has its own args type, separate from DeleteLocalMunicipality.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveLocalMunicipalityCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLocalMunicipalityCompletedEventArgs)

    ''' <summary>
    ''' SaveOutreachAgency is separate from SaveAgency and from GetOutreachAgencies.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveOutreachAgencyCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOutreachAgencyCompletedEventArgs)

    ''' <summary>
    ''' SaveReferenceDictionaryItem and SaveReferenceDictionaryItems differ only by the trailing s
    ''' and take different args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveReferenceDictionaryItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReferenceDictionaryItemCompletedEventArgs)

    ''' <summary>
    ''' Handlers attached to a Public event of this type can come from any assembly. Each one keeps
    ''' its subscriber reachable until it is removed.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveReferenceDictionaryItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReferenceDictionaryItemsCompletedEventArgs)

    ''' <summary>
    ''' SaveServiceSite uses a different args type from GetServiceSite and DeleteServiceSite.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveServiceSiteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveServiceSiteCompletedEventArgs)

    ''' <summary>
    ''' SaveSurveyQuestionaire, SaveSurveyRespondent and SaveSurveyResponse are three delegates with
    ''' three args types.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveSurveyQuestionaireCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSurveyQuestionaireCompletedEventArgs)

    ''' <summary>
    ''' SaveSurveyRespondent and SaveSurveyResponse below differ by a few letters, so check the
    ''' exact name when wiring a handler.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveSurveyRespondentCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSurveyRespondentCompletedEventArgs)

    ''' <summary>
    ''' SaveSurveyResponse is the last delegate in the namespace and binds its own args type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveSurveyResponseCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSurveyResponseCompletedEventArgs)

End Namespace
