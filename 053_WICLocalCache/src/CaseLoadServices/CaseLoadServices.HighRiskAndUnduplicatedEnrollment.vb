' Runs report-data operations of a remote SOAP web service in three styles: a blocking call, a
' Begin/End pair built on IAsyncResult, and event-based Async overloads that report back through a
' Completed event. In every style the arguments are packed into an object array in declared
' parameter order. The base SoapHttpClientProtocol serializes that array into the request, and the
' first element of the returned array is cast to the operation's String or DataSet result. Each
' Async overload shares a lazily created delegate field with a private handler, which raises the
' public event only when handlers are attached.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetUnduplicatedRedemptionMonthlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once without waiting for the reply. The array must
            ' list the arguments in the same order as the operation's declared parameters, because
            ' the base class serializes them by position under that operation's parameter names.
            ' The callback fires when the response arrives, and asyncState comes back through the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("GetUnduplicatedRedemptionMonthlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUnduplicatedRedemptionMonthlyReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by
            ' BeginGetUnduplicatedRedemptionMonthlyReportData finishes, so it must receive the
            ' IAsyncResult that Begin returned. Any SOAP fault or transport error from the call is
            ' thrown here, not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the deserialized return value; a null reply yields Nothing rather
            ' than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedRedemptionMonthlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String)
            ' Forwards with a Nothing userState, so a Completed handler cannot use UserState to
            ' tell concurrent calls of this operation apart.
            Me.GetUnduplicatedRedemptionMonthlyReportDataAsync(invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedRedemptionMonthlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal userState As Object)
            ' The completion delegate is created on first use and cached in the field, so later
            ' calls reuse one instance instead of allocating one per request.
            If (Me.GetUnduplicatedRedemptionMonthlyReportDataOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so completions are routed back through this
                ' proxy's own event.
                Me.GetUnduplicatedRedemptionMonthlyReportDataOperationCompleted = AddressOf Me.OnGetUnduplicatedRedemptionMonthlyReportDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the delegate is posted
            ' back to that context (for example a UI thread) when one exists. userState is handed
            ' back unchanged in the completion arguments and is the token CancelAsync takes.
            Me.InvokeAsync("GetUnduplicatedRedemptionMonthlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, Me.GetUnduplicatedRedemptionMonthlyReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the InvokeAsync call ends with a result, an error or a cancellation, and turns
        ''' the base class's generic arguments into this operation's typed event arguments.
        ''' </summary>
        Private Sub OnGetUnduplicatedRedemptionMonthlyReportDataOperationCompleted(ByVal arg As Object)
            ' GetUnduplicatedRedemptionMonthlyReportDataCompletedEvent is the backing field VB
            ' keeps for the event. When no handler is subscribed it is Nothing, and the outcome,
            ' including any error, is dropped.
            If (Not (Me.GetUnduplicatedRedemptionMonthlyReportDataCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that InvokeAsync hands to its callback,
                ' which makes this cast valid for calls started by the Async overload.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. When Error is
                ' set or Cancelled is true, Results is not a usable reply, so handlers should
                ' check those two first.
                RaiseEvent GetUnduplicatedRedemptionMonthlyReportDataCompleted(Me, New GetUnduplicatedRedemptionMonthlyReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMinorityHealthSurveyReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinorityHealthSurveyReportData(ByVal invokedFrom As Integer, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String) As String
            ' Blocks the calling thread until the reply arrives or the proxy's Timeout elapses.
            ' invokedFrom is a plain Integer here, unlike the enum taken by every other operation
            ' in this file that sends it, so callers pass the numeric code directly.
            Dim results() As Object = Me.Invoke("GetMinorityHealthSurveyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading})
            ' A fault or transport failure surfaces as an exception from Invoke, so this cast runs
            ' only on a successful reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMinorityHealthSurveyReportData(ByVal invokedFrom As Integer, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the same six values in the same order as the blocking call. The name string
            ' selects that method's SOAP metadata for serialization.
            Return Me.BeginInvoke("GetMinorityHealthSurveyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMinorityHealthSurveyReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call started by BeginGetMinorityHealthSurveyReportData;
            ' it must receive the IAsyncResult that Begin returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Extracts the result the same way as the blocking call: element 0 cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMinorityHealthSurveyReportDataAsync(ByVal invokedFrom As Integer, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String)
            ' Forwards with Nothing as userState.
            Me.GetMinorityHealthSurveyReportDataAsync(invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMinorityHealthSurveyReportDataAsync(ByVal invokedFrom As Integer, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance and reuses it on later
            ' calls.
            If (Me.GetMinorityHealthSurveyReportDataOperationCompleted Is Nothing) Then
                Me.GetMinorityHealthSurveyReportDataOperationCompleted = AddressOf Me.OnGetMinorityHealthSurveyReportDataOperationCompleted
            End If
            ' When the reply or error arrives, the cached delegate is posted through the context
            ' captured at this call.
            Me.InvokeAsync("GetMinorityHealthSurveyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, Me.GetMinorityHealthSurveyReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinorityHealthSurveyReportDataOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody is listening.
            If (Not (Me.GetMinorityHealthSurveyReportDataCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always passing InvokeCompletedEventArgs to its
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array in
                ' GetMinorityHealthSurveyReportDataCompletedEventArgs, keeping Error, Cancelled
                ' and UserState.
                RaiseEvent GetMinorityHealthSurveyReportDataCompleted(Me, New GetMinorityHealthSurveyReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetCaseloadProjectionReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetCaseloadProjectionReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As Integer, ByVal reportHeading As String) As String
            ' Here invokedFrom is the enum and reportType is a plain Integer, the reverse of
            ' GetMinorityHealthSurveyReportData. The array still follows declared order:
            ' invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading.
            Dim results() As Object = Me.Invoke("GetCaseloadProjectionReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading})
            ' Element 0 is the String reply; it is Nothing if the service returns null.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCaseloadProjectionReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As Integer, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking GetCaseloadProjectionReportData, so
            ' both paths send identical requests.
            Return Me.BeginInvoke("GetCaseloadProjectionReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCaseloadProjectionReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin call completes and rethrows any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCaseloadProjectionReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As Integer, ByVal reportHeading As String)
            ' Forwards with Nothing as userState, so concurrent calls cannot be told apart in the
            ' handler.
            Me.GetCaseloadProjectionReportDataAsync(invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCaseloadProjectionReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As Integer, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the completion delegate lazily and caches it on the proxy.
            If (Me.GetCaseloadProjectionReportDataOperationCompleted Is Nothing) Then
                Me.GetCaseloadProjectionReportDataOperationCompleted = AddressOf Me.OnGetCaseloadProjectionReportDataOperationCompleted
            End If
            ' Starts the call. The cached delegate receives the outcome on the captured
            ' synchronization context.
            Me.InvokeAsync("GetCaseloadProjectionReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, Me.GetCaseloadProjectionReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCaseloadProjectionReportDataOperationCompleted(ByVal arg As Object)
            ' Raises the event only if a handler is attached; otherwise the result is discarded.
            If (Not (Me.GetCaseloadProjectionReportDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies InvokeCompletedEventArgs, so the cast matches what the base
                ' class posts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged into the typed
                ' event arguments.
                RaiseEvent GetCaseloadProjectionReportDataCompleted(Me, New GetCaseloadProjectionReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFormulaSupplementOfBFI", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFormulaSupplementOfBFI(ByVal month As Integer, ByVal year As Integer) As System.Data.DataSet
            ' Unlike the report operations, this returns a DataSet. With month 3 the array sent is
            ' {3, year}, and the reply's first element is deserialized into a DataSet before the
            ' cast.
            Dim results() As Object = Me.Invoke("GetFormulaSupplementOfBFI", New Object() {month, year})
            ' A null reply gives Nothing, so callers must check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFormulaSupplementOfBFI(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two-element array as the blocking call.
            Return Me.BeginInvoke("GetFormulaSupplementOfBFI", New Object() {month, year}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFormulaSupplementOfBFI(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any fault from the Begin call whose IAsyncResult is passed in.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the deserialized DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFormulaSupplementOfBFIAsync(ByVal month As Integer, ByVal year As Integer)
            ' Forwards with Nothing as userState.
            Me.GetFormulaSupplementOfBFIAsync(month, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFormulaSupplementOfBFIAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' Creates and caches the completion delegate on first use.
            If (Me.GetFormulaSupplementOfBFIOperationCompleted Is Nothing) Then
                Me.GetFormulaSupplementOfBFIOperationCompleted = AddressOf Me.OnGetFormulaSupplementOfBFIOperationCompleted
            End If
            ' The two values go out in month, year order to match the declared signature.
            Me.InvokeAsync("GetFormulaSupplementOfBFI", New Object() {month, year}, Me.GetFormulaSupplementOfBFIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFormulaSupplementOfBFIOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed.
            If (Not (Me.GetFormulaSupplementOfBFICompletedEvent) Is Nothing) Then
                ' The cast matches the InvokeCompletedEventArgs that InvokeAsync passes to its
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the raw Results array. A handler reading the
                ' DataSet should first check that Error is Nothing and Cancelled is false.
                RaiseEvent GetFormulaSupplementOfBFICompleted(Me, New GetFormulaSupplementOfBFICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicatedEnrollmentYearlyState", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnduplicatedEnrollmentYearlyState(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportHeading As String, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' invokedFrom comes last here, unlike most operations above, so the array is
            ' {selectedMonth, selectedYear, agencyId, reportHeading, invokedFrom}. Reordering
            ' either the signature or this array on its own would send values under the wrong
            ' element names.
            Dim results() As Object = Me.Invoke("GetUnduplicatedEnrollmentYearlyState", New Object() {selectedMonth, selectedYear, agencyId, reportHeading, invokedFrom})
            ' Element 0 is the String reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUnduplicatedEnrollmentYearlyState(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportHeading As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Follows the same month-first order as the blocking call, with invokedFrom last.
            Return Me.BeginInvoke("GetUnduplicatedEnrollmentYearlyState", New Object() {selectedMonth, selectedYear, agencyId, reportHeading, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUnduplicatedEnrollmentYearlyState(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the matching Begin call and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyStateAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportHeading As String, ByVal invokedFrom As InvokedFromTypeEnum)
            ' Forwards with Nothing as userState.
            Me.GetUnduplicatedEnrollmentYearlyStateAsync(selectedMonth, selectedYear, agencyId, reportHeading, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyStateAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportHeading As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for every later call on this
            ' proxy.
            If (Me.GetUnduplicatedEnrollmentYearlyStateOperationCompleted Is Nothing) Then
                Me.GetUnduplicatedEnrollmentYearlyStateOperationCompleted = AddressOf Me.OnGetUnduplicatedEnrollmentYearlyStateOperationCompleted
            End If
            ' Keeps the same five-value order as the blocking call; the outcome is posted to the
            ' cached delegate.
            Me.InvokeAsync("GetUnduplicatedEnrollmentYearlyState", New Object() {selectedMonth, selectedYear, agencyId, reportHeading, invokedFrom}, Me.GetUnduplicatedEnrollmentYearlyStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnduplicatedEnrollmentYearlyStateOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody listens.
            If (Not (Me.GetUnduplicatedEnrollmentYearlyStateCompletedEvent) Is Nothing) Then
                ' The cast relies on the InvokeCompletedEventArgs that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed event
                ' arguments as they are.
                RaiseEvent GetUnduplicatedEnrollmentYearlyStateCompleted(Me, New GetUnduplicatedEnrollmentYearlyStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GenerateHighRiskOutReach", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GenerateHighRiskOutReach(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal granteeId As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal ReportBy As Integer, ByVal ReportType As Integer, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' Sends eight values, including granteeId and serviceSiteId, which no other operation
            ' in this file sends. ReportBy and ReportType are plain Integers passed through
            ' without checks, and their position in the array must match the signature.
            Dim results() As Object = Me.Invoke("GenerateHighRiskOutReach", New Object() {selectedMonth, selectedYear, granteeId, agencyId, serviceSiteId, ReportBy, ReportType, invokedFrom})
            ' Element 0 is the String reply, or Nothing if the service returns null.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGenerateHighRiskOutReach(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal granteeId As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal ReportBy As Integer, ByVal ReportType As Integer, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the eight values in the same order as the blocking call before starting the
            ' request.
            Return Me.BeginInvoke("GenerateHighRiskOutReach", New Object() {selectedMonth, selectedYear, granteeId, agencyId, serviceSiteId, ReportBy, ReportType, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGenerateHighRiskOutReach(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginGenerateHighRiskOutReach ends and rethrows any
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GenerateHighRiskOutReachAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal granteeId As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal ReportBy As Integer, ByVal ReportType As Integer, ByVal invokedFrom As InvokedFromTypeEnum)
            ' Forwards all eight values with Nothing as userState.
            Me.GenerateHighRiskOutReachAsync(selectedMonth, selectedYear, granteeId, agencyId, serviceSiteId, ReportBy, ReportType, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GenerateHighRiskOutReachAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal granteeId As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal ReportBy As Integer, ByVal ReportType As Integer, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' Creates the completion delegate lazily and caches it on this proxy instance.
            If (Me.GenerateHighRiskOutReachOperationCompleted Is Nothing) Then
                Me.GenerateHighRiskOutReachOperationCompleted = AddressOf Me.OnGenerateHighRiskOutReachOperationCompleted
            End If
            ' Starts the call. The captured context later receives the cached delegate with the
            ' outcome.
            Me.InvokeAsync("GenerateHighRiskOutReach", New Object() {selectedMonth, selectedYear, granteeId, agencyId, serviceSiteId, ReportBy, ReportType, invokedFrom}, Me.GenerateHighRiskOutReachOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateHighRiskOutReachOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached, so errors from this call are lost.
            If (Not (Me.GenerateHighRiskOutReachCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs produced by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged.
                RaiseEvent GenerateHighRiskOutReachCompleted(Me, New GenerateHighRiskOutReachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GenerateRedeemedHighRiskPriority", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GenerateRedeemedHighRiskPriority(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal ReportBy As Integer, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' The order is {selectedMonth, selectedYear, agencyId, ReportBy, invokedFrom}. This
            ' operation takes no granteeId or serviceSiteId, unlike GenerateHighRiskOutReach.
            Dim results() As Object = Me.Invoke("GenerateRedeemedHighRiskPriority", New Object() {selectedMonth, selectedYear, agencyId, ReportBy, invokedFrom})
            ' Element 0 is the String reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGenerateRedeemedHighRiskPriority(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal ReportBy As Integer, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same five-value order as the blocking call.
            Return Me.BeginInvoke("GenerateRedeemedHighRiskPriority", New Object() {selectedMonth, selectedYear, agencyId, ReportBy, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGenerateRedeemedHighRiskPriority(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GenerateRedeemedHighRiskPriorityAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal ReportBy As Integer, ByVal invokedFrom As InvokedFromTypeEnum)
            ' Forwards with Nothing as userState.
            Me.GenerateRedeemedHighRiskPriorityAsync(selectedMonth, selectedYear, agencyId, ReportBy, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GenerateRedeemedHighRiskPriorityAsync(ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal ReportBy As Integer, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it afterwards.
            If (Me.GenerateRedeemedHighRiskPriorityOperationCompleted Is Nothing) Then
                Me.GenerateRedeemedHighRiskPriorityOperationCompleted = AddressOf Me.OnGenerateRedeemedHighRiskPriorityOperationCompleted
            End If
            ' Starts the call. The outcome is posted to the cached delegate on the captured
            ' context.
            Me.InvokeAsync("GenerateRedeemedHighRiskPriority", New Object() {selectedMonth, selectedYear, agencyId, ReportBy, invokedFrom}, Me.GenerateRedeemedHighRiskPriorityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateRedeemedHighRiskPriorityOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when there are no subscribers.
            If (Not (Me.GenerateRedeemedHighRiskPriorityCompletedEvent) Is Nothing) Then
                ' The cast matches what InvokeAsync passes to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the typed event arguments.
                RaiseEvent GenerateRedeemedHighRiskPriorityCompleted(Me, New GenerateRedeemedHighRiskPriorityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicatedEnrollmentYearlyCalenda" & _
            "rReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnduplicatedEnrollmentYearlyCalendarReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' The month and year travel as a single string, selectedYearMonth, rather than two
            ' Integers, and its format is not checked here. Invoke finds the SOAP metadata by this
            ' .NET method name, so the action string being built from two concatenated literals in
            ' the attribute does not affect the lookup.
            Dim results() As Object = Me.Invoke("GetUnduplicatedEnrollmentYearlyCalendarReportData", New Object() {selectedYearMonth, invokedFrom})
            ' Element 0 is the String reply, or Nothing if the service returns null.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUnduplicatedEnrollmentYearlyCalendarReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two-element array, {selectedYearMonth, invokedFrom}, as the blocking
            ' call.
            Return Me.BeginInvoke("GetUnduplicatedEnrollmentYearlyCalendarReportData", New Object() {selectedYearMonth, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUnduplicatedEnrollmentYearlyCalendarReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin call completes and rethrows any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyCalendarReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum)
            ' Forwards with Nothing as userState.
            Me.GetUnduplicatedEnrollmentYearlyCalendarReportDataAsync(selectedYearMonth, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyCalendarReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' Creates and caches the completion delegate on first use.
            If (Me.GetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted Is Nothing) Then
                Me.GetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted = AddressOf Me.OnGetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted
            End If
            ' Starts the call. The outcome is posted to the cached delegate through the captured
            ' synchronization context.
            Me.InvokeAsync("GetUnduplicatedEnrollmentYearlyCalendarReportData", New Object() {selectedYearMonth, invokedFrom}, Me.GetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnduplicatedEnrollmentYearlyCalendarReportDataOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached; otherwise the outcome is
            ' discarded.
            If (Not (Me.GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that InvokeAsync passes to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState in the typed event arguments.
                ' Handlers should check Error and Cancelled before reading the result.
                RaiseEvent GetUnduplicatedEnrollmentYearlyCalendarReportDataCompleted(Me, New GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
