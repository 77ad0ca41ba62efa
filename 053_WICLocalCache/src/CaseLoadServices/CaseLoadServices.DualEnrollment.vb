' Client proxy for a SOAP service whose operations each return one string of report or case-load
' data. Most operations come in three forms: a blocking method whose attributes hold the SOAP
' action, namespaces and CompressionSoapExtensionAttribute; a Begin/End pair built on
' IAsyncResult; and an event-based Async pair whose callback raises a Completed event. The Begin
' and Async forms pass only the operation name and an argument array to the base
' SoapHttpClientProtocol. The base class uses that name to find the attributed blocking method and
' takes its parameter list, serialization settings and SOAP extensions from it. Each completion
' delegate is created on first use and shared by all later Async calls of that operation on the
' instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetEnrollmentMonthlyReportReportDataCompleted As GetEnrollmentMonthlyReportReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRdmdParticipationPrioritySummaryReportDataCompleted As GetRdmdParticipationPrioritySummaryReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEstimatedEligCompRptdPartReportDataCompleted As GetEstimatedEligCompRptdPartReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetParticipationProcStatsReportDataCompleted As GetParticipationProcStatsReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRdmdFIExpendituresReportDataCompleted As GetRdmdFIExpendituresReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFoodInstrumentPackageCostReportDataCompleted As GetFoodInstrumentPackageCostReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRdmdParticipationUnduplicatedYearlyReportDataCompleted As GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSummaryStatsSupplementalItemsCompleted As GetSummaryStatsSupplementalItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSummaryStatsBreastfeedingItemsCompleted As GetSummaryStatsBreastfeedingItemsCompletedEventHandler
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetDualEnrollmentItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDualEnrollmentItems(ByVal month As Integer, ByVal year As Integer) As String
            ' Invoke blocks the calling thread until the response arrives. It matches the array to
            ' this method's own parameters by position, so month must stay first and year second.
            ' A SOAP fault is thrown as a SoapException instead of being returned.
            Dim results() As Object = Me.Invoke("GetDualEnrollmentItems", New Object() {month, year})
            ' The response's return value is element 0 of the results array. If the response
            ' carries no value, CType gives Nothing instead of a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDualEnrollmentItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. callback runs when it finishes, and
            ' asyncState comes back as the returned IAsyncResult's AsyncState. The name string
            ' must match the blocking method's name exactly, because the base class uses it to
            ' find the SOAP metadata.
            Return Me.BeginInvoke("GetDualEnrollmentItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDualEnrollmentItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call started by BeginGetDualEnrollmentItems and throws here
            ' any failure from that call. Pass it the IAsyncResult that the Begin call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDualEnrollmentItemsAsync(ByVal month As Integer, ByVal year As Integer)
            ' With Nothing as userState, the caller has no token to pick out this call later, for
            ' example to pass to CancelAsync.
            Me.GetDualEnrollmentItemsAsync(month, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDualEnrollmentItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' The delegate is built once and then reused, so later Async calls don't create a new
            ' callback. The check has no lock, but two first calls at the same time would only
            ' store delegates to the same method.
            If (Me.GetDualEnrollmentItemsOperationCompleted Is Nothing) Then
                Me.GetDualEnrollmentItemsOperationCompleted = AddressOf Me.OnGetDualEnrollmentItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class posts the result through the async
            ' operation context captured here, so in a UI application the Completed event normally
            ' runs on the thread that made this call. A userState other than Nothing must differ
            ' from that of every call still pending on this instance, or the base class rejects
            ' the call.
            Me.InvokeAsync("GetDualEnrollmentItems", New Object() {month, year}, Me.GetDualEnrollmentItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives what InvokeAsync hands back and converts it into this operation's typed event
        ''' arguments.
        ''' </summary>
        Private Sub OnGetDualEnrollmentItemsOperationCompleted(ByVal arg As Object)
            ' GetDualEnrollmentItemsCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the event. It is Nothing when no handler is attached, and then the
            ' finished call, including any error it carries, is dropped without notice.
            If (Not (Me.GetDualEnrollmentItemsCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs here, which holds the raw results
                ' array, not the typed string.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A failed or
                ' cancelled call raises this same event, so handlers should check Error and
                ' Cancelled before using the result.
                RaiseEvent GetDualEnrollmentItemsCompleted(Me, New GetDualEnrollmentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadInfantFormulaIssueByAge", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadInfantFormulaIssueByAge(ByVal Agencyid As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As StateOfficeReportEnum) As String
            ' The XML serializer writes the StateOfficeReportEnum argument as its member name, not
            ' its number, so renaming a member changes what the service receives.
            ' participationDate is sent as a plain integer; no date conversion happens here.
            Dim results() As Object = Me.Invoke("LoadInfantFormulaIssueByAge", New Object() {Agencyid, ClinicID, participationDate, rby})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadInfantFormulaIssueByAge(ByVal Agencyid As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four values must be in the same order as in LoadInfantFormulaIssueByAge, because
            ' the base class matches them to that method's parameters by position.
            Return Me.BeginInvoke("LoadInfantFormulaIssueByAge", New Object() {Agencyid, ClinicID, participationDate, rby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadInfantFormulaIssueByAge(ByVal asyncResult As System.IAsyncResult) As String
            ' Element 0 holds the report string. A fault or transport error from the started call
            ' is thrown here by EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadInfantFormulaIssueByAgeAsync(ByVal Agencyid As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As StateOfficeReportEnum)
            ' Forwards to the userState overload with Nothing, so the two overloads send the same
            ' request.
            Me.LoadInfantFormulaIssueByAgeAsync(Agencyid, ClinicID, participationDate, rby, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadInfantFormulaIssueByAgeAsync(ByVal Agencyid As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As StateOfficeReportEnum, ByVal userState As Object)
            ' Each operation has its own delegate field, so completions of this operation never
            ' reach another operation's event.
            If (Me.LoadInfantFormulaIssueByAgeOperationCompleted Is Nothing) Then
                Me.LoadInfantFormulaIssueByAgeOperationCompleted = AddressOf Me.OnLoadInfantFormulaIssueByAgeOperationCompleted
            End If
            ' Agencyid comes before ClinicID here. Both are strings, so swapping them at a call
            ' site still compiles but sends each value in the other's place.
            Me.InvokeAsync("LoadInfantFormulaIssueByAge", New Object() {Agencyid, ClinicID, participationDate, rby}, Me.LoadInfantFormulaIssueByAgeOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadInfantFormulaIssueByAgeOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to LoadInfantFormulaIssueByAgeCompleted, the outcome is
            ' discarded, and errors from the Async form are never seen.
            If (Not (Me.LoadInfantFormulaIssueByAgeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler tell apart several calls of this operation that are
                ' pending at once.
                RaiseEvent LoadInfantFormulaIssueByAgeCompleted(Me, New LoadInfantFormulaIssueByAgeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadRptdParticipationWicUnDuplicated"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadRptdParticipationWicUnDuplicated(ByVal ReportMonth As Integer, ByVal ReportYear As Integer, ByVal Reported As Boolean) As String
            ' In the attribute above, the SOAP action is a literal joined to an empty string,
            ' which gives the same URI pattern as the other operations. Reported goes as an XML
            ' boolean. ReportMonth and ReportYear are sent as given, with no range check on this
            ' side.
            Dim results() As Object = Me.Invoke("LoadRptdParticipationWicUnDuplicated", New Object() {ReportMonth, ReportYear, Reported})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadRptdParticipationWicUnDuplicated(ByVal ReportMonth As Integer, ByVal ReportYear As Integer, ByVal Reported As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order is month, year, then flag, matching the parameter order of the
            ' blocking method.
            Return Me.BeginInvoke("LoadRptdParticipationWicUnDuplicated", New Object() {ReportMonth, ReportYear, Reported}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadRptdParticipationWicUnDuplicated(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string result of a call started by
            ' BeginLoadRptdParticipationWicUnDuplicated, or throws that call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadRptdParticipationWicUnDuplicatedAsync(ByVal ReportMonth As Integer, ByVal ReportYear As Integer, ByVal Reported As Boolean)
            ' Same request as the four-argument overload, without a userState token.
            Me.LoadRptdParticipationWicUnDuplicatedAsync(ReportMonth, ReportYear, Reported, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadRptdParticipationWicUnDuplicatedAsync(ByVal ReportMonth As Integer, ByVal ReportYear As Integer, ByVal Reported As Boolean, ByVal userState As Object)
            ' Lazy one-time setup of this operation's completion delegate.
            If (Me.LoadRptdParticipationWicUnDuplicatedOperationCompleted Is Nothing) Then
                Me.LoadRptdParticipationWicUnDuplicatedOperationCompleted = AddressOf Me.OnLoadRptdParticipationWicUnDuplicatedOperationCompleted
            End If
            ' The Boolean is boxed into the array with the two integers, and the serializer reads
            ' its type from the blocking method's signature.
            Me.InvokeAsync("LoadRptdParticipationWicUnDuplicated", New Object() {ReportMonth, ReportYear, Reported}, Me.LoadRptdParticipationWicUnDuplicatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadRptdParticipationWicUnDuplicatedOperationCompleted(ByVal arg As Object)
            ' No subscriber means the result of this Async call is dropped.
            If (Not (Me.LoadRptdParticipationWicUnDuplicatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadRptdParticipationWicUnDuplicatedCompleted(Me, New LoadRptdParticipationWicUnDuplicatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadIncomeEligibility", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadIncomeEligibility(ByVal ClinicID As String, ByVal AgencyID As String, ByVal WICStatus As String, ByVal ReportBy As Integer, ByVal RaceEthnictity As String, ByVal IncomeProof As String) As String
            ' Five strings and one integer are sent in the listed order. ClinicID comes first
            ' here, while LoadFIRedemption and LoadInfantFormulaIssueByAge take the agency ID
            ' first, so check the order when copying a call between them.
            Dim results() As Object = Me.Invoke("LoadIncomeEligibility", New Object() {ClinicID, AgencyID, WICStatus, ReportBy, RaceEthnictity, IncomeProof})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadIncomeEligibility(ByVal ClinicID As String, ByVal AgencyID As String, ByVal WICStatus As String, ByVal ReportBy As Integer, ByVal RaceEthnictity As String, ByVal IncomeProof As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order repeats the blocking method's exactly; a change to one must be
            ' made in every form of this operation.
            Return Me.BeginInvoke("LoadIncomeEligibility", New Object() {ClinicID, AgencyID, WICStatus, ReportBy, RaceEthnictity, IncomeProof}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadIncomeEligibility(ByVal asyncResult As System.IAsyncResult) As String
            ' Only element 0 is read, because the operation returns one string and has no out
            ' parameters.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadIncomeEligibilityAsync(ByVal ClinicID As String, ByVal AgencyID As String, ByVal WICStatus As String, ByVal ReportBy As Integer, ByVal RaceEthnictity As String, ByVal IncomeProof As String)
            ' Passes Nothing as userState, so this call cannot be cancelled individually.
            Me.LoadIncomeEligibilityAsync(ClinicID, AgencyID, WICStatus, ReportBy, RaceEthnictity, IncomeProof, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadIncomeEligibilityAsync(ByVal ClinicID As String, ByVal AgencyID As String, ByVal WICStatus As String, ByVal ReportBy As Integer, ByVal RaceEthnictity As String, ByVal IncomeProof As String, ByVal userState As Object)
            ' The completion delegate is cached on first use, as for the other operations.
            If (Me.LoadIncomeEligibilityOperationCompleted Is Nothing) Then
                Me.LoadIncomeEligibilityOperationCompleted = AddressOf Me.OnLoadIncomeEligibilityOperationCompleted
            End If
            ' ReportBy goes as an integer, not an enum, so its allowed values are not checked on
            ' this side.
            Me.InvokeAsync("LoadIncomeEligibility", New Object() {ClinicID, AgencyID, WICStatus, ReportBy, RaceEthnictity, IncomeProof}, Me.LoadIncomeEligibilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadIncomeEligibilityOperationCompleted(ByVal arg As Object)
            ' With no handler attached to LoadIncomeEligibilityCompleted, the result and any error
            ' are discarded.
            If (Not (Me.LoadIncomeEligibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadIncomeEligibilityCompleted(Me, New LoadIncomeEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadFIRedemption", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadFIRedemption(ByVal AgencyId As String, ByVal ClinicID As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String) As String
            ' The two attributes are listed in the opposite order here, which has no effect on the
            ' call. SelectedMonth and SelectedYear are separate integers and are not checked on
            ' this side.
            Dim results() As Object = Me.Invoke("LoadFIRedemption", New Object() {AgencyId, ClinicID, ReportBY, SelectedMonth, SelectedYear, Wicstatus})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadFIRedemption(ByVal AgencyId As String, ByVal ClinicID As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six values in the blocking method's order: agency, clinic, report type, month, year,
            ' status.
            Return Me.BeginInvoke("LoadFIRedemption", New Object() {AgencyId, ClinicID, ReportBY, SelectedMonth, SelectedYear, Wicstatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadFIRedemption(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call started by BeginLoadFIRedemption and returns element 0 as a
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadFIRedemptionAsync(ByVal AgencyId As String, ByVal ClinicID As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String)
            ' Forwards to the userState overload with Nothing.
            Me.LoadFIRedemptionAsync(AgencyId, ClinicID, ReportBY, SelectedMonth, SelectedYear, Wicstatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadFIRedemptionAsync(ByVal AgencyId As String, ByVal ClinicID As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String, ByVal userState As Object)
            ' Creates this operation's completion delegate on first use only.
            If (Me.LoadFIRedemptionOperationCompleted Is Nothing) Then
                Me.LoadFIRedemptionOperationCompleted = AddressOf Me.OnLoadFIRedemptionOperationCompleted
            End If
            ' The result comes back through OnLoadFIRedemptionOperationCompleted, not as a return
            ' value.
            Me.InvokeAsync("LoadFIRedemption", New Object() {AgencyId, ClinicID, ReportBY, SelectedMonth, SelectedYear, Wicstatus}, Me.LoadFIRedemptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadFIRedemptionOperationCompleted(ByVal arg As Object)
            ' The event's hidden delegate field is Nothing until a handler is attached, and then
            ' nothing is raised.
            If (Not (Me.LoadFIRedemptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadFIRedemptionCompleted(Me, New LoadFIRedemptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetDualPartcipationCasesItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDualPartcipationCasesItems() As String
            ' A call with no parameters still needs an array. New Object(-1) {} makes a
            ' zero-length array, so the request holds only the empty wrapper element.
            Dim results() As Object = Me.Invoke("GetDualPartcipationCasesItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDualPartcipationCasesItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same zero-length array is passed, because the base class expects an argument
            ' array even when there are no parameters.
            Return Me.BeginInvoke("GetDualPartcipationCasesItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDualPartcipationCasesItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing if the response element holds no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDualPartcipationCasesItemsAsync()
            ' Forwards to the userState overload with Nothing.
            Me.GetDualPartcipationCasesItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDualPartcipationCasesItemsAsync(ByVal userState As Object)
            ' Lazy one-time setup of the completion delegate for this operation.
            If (Me.GetDualPartcipationCasesItemsOperationCompleted Is Nothing) Then
                Me.GetDualPartcipationCasesItemsOperationCompleted = AddressOf Me.OnGetDualPartcipationCasesItemsOperationCompleted
            End If
            ' Sends the parameterless request in the background. A userState other than Nothing
            ' must be unique among pending calls on this instance.
            Me.InvokeAsync("GetDualPartcipationCasesItems", New Object(-1) {}, Me.GetDualPartcipationCasesItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDualPartcipationCasesItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached to
            ' GetDualPartcipationCasesItemsCompleted.
            If (Not (Me.GetDualPartcipationCasesItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDualPartcipationCasesItemsCompleted(Me, New GetDualPartcipationCasesItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetDualParticipationFileItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDualParticipationFileItems(ByVal startDate As Date, ByVal endDate As Date) As String
            ' Dates are written as XML dateTime values, and the serializer adds time-zone
            ' information based on each value's Kind. A Local value and a Utc value with the same
            ' clock time therefore reach the service differently. Nothing here checks that
            ' startDate is on or before endDate.
            Dim results() As Object = Me.Invoke("GetDualParticipationFileItems", New Object() {startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDualParticipationFileItems(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two dates are passed in the same order as in the blocking method.
            Return Me.BeginInvoke("GetDualParticipationFileItems", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDualParticipationFileItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string from element 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDualParticipationFileItemsAsync(ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards to the userState overload with Nothing.
            Me.GetDualParticipationFileItemsAsync(startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDualParticipationFileItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The completion delegate is created once and then reused.
            If (Me.GetDualParticipationFileItemsOperationCompleted Is Nothing) Then
                Me.GetDualParticipationFileItemsOperationCompleted = AddressOf Me.OnGetDualParticipationFileItemsOperationCompleted
            End If
            ' Returns at once; the outcome arrives through GetDualParticipationFileItemsCompleted.
            Me.InvokeAsync("GetDualParticipationFileItems", New Object() {startDate, endDate}, Me.GetDualParticipationFileItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDualParticipationFileItemsOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome of this call is dropped without notice.
            If (Not (Me.GetDualParticipationFileItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDualParticipationFileItemsCompleted(Me, New GetDualParticipationFileItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetStatewideEducationContacts", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatewideEducationContacts(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer) As String
            ' Blocks until the service replies. agencyId is sent as a string, followed by month
            ' and year as integers, with no range check on this side.
            Dim results() As Object = Me.Invoke("GetStatewideEducationContacts", New Object() {agencyId, month, year})
            ' Returns element 0 as a string, or Nothing if the response carries no value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
