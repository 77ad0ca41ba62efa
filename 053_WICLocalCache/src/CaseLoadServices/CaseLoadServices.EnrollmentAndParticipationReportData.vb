' Exposes enrollment and participation report queries as SOAP calls on the CaseLoadServices
' client, and each call returns its report as one string. Every report has a blocking method that
' calls Invoke and unpacks the first result, and a Begin/End pair that splits the same call across
' an IAsyncResult. All but the last report also have event-based Async overloads: the short
' overload forwards a Nothing user state, the long one lazily binds a cached completion delegate
' and calls InvokeAsync, and a private handler turns the framework's completion arguments into a
' report-specific Completed event. The method-name strings given to Invoke, BeginInvoke and
' InvokeAsync must equal the attributed synchronous method's name, because the base class reads
' the SOAP action, namespaces and other attributes from that method.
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
        
        ''' <summary>
        ''' The two literal pieces of the SOAP action are joined with &amp; at compile time, so the
        ''' split falls mid-word and no space may be added when editing it. Wrapped, literal style
        ''' sends the arguments as child elements of one request element named after the method, in
        ''' the namespaces given here. The Begin and Async variants invoke by this method's name, so
        ''' this attribute block, including CompressionSoapExtensionAttribute, governs them as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicatedEnrollmentYear"& _ 
            "lyFederalReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetUnduplicatedEnrollmentYearlyFederalReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' Invoke serializes the array by position against this method's parameters, so
            ' selectedYearMonth must come before invokedFrom, as in the signature. The call blocks
            ' until the response arrives, and a SOAP fault or transport failure surfaces here as
            ' an exception rather than as a return value.
            Dim results() As Object = Me.Invoke("GetUnduplicatedEnrollmentYearlyFederalReportData", New Object() {selectedYearMonth, invokedFrom})
            ' With one wrapped return value and no ByRef parameters, the response array holds just
            ' the report string at index 0. If the service sends no value, CType yields Nothing
            ' rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUnduplicatedEnrollmentYearlyFederalReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the handle that
            ' EndGetUnduplicatedEnrollmentYearlyFederalReportData takes later. If a callback is
            ' given, it runs once the response or a failure arrives, and asyncState comes back
            ' through the IAsyncResult.
            Return Me.BeginInvoke("GetUnduplicatedEnrollmentYearlyFederalReportData", New Object() {selectedYearMonth, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUnduplicatedEnrollmentYearlyFederalReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the exchange is still running and rethrows any failure from it,
            ' so errors in a call started with Begin appear here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType converts the single result element to String, and a Nothing element stays
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyFederalReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum)
            ' Passes Nothing as userState, so the Completed event for a call started this way
            ' carries a UserState of Nothing.
            Me.GetUnduplicatedEnrollmentYearlyFederalReportDataAsync(selectedYearMonth, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyFederalReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' The completion delegate is created on first use and cached in a field, so later
            ' calls reuse it instead of allocating a new one. Concurrent calls on one client
            ' therefore share a single handler and are told apart only by their userState.
            If (Me.GetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted Is Nothing) Then
                Me.GetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted = AddressOf Me.OnGetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so a call started on a UI
            ' thread gets its completion handler run back on that thread. The argument array
            ' follows the same order as the blocking method.
            Me.InvokeAsync("GetUnduplicatedEnrollmentYearlyFederalReportData", New Object() {selectedYearMonth, invokedFrom}, Me.GetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. The framework's InvokeCompletedEventArgs arrives typed
        ''' as Object and is repackaged into the report-specific event arguments.
        ''' </summary>
        Private Sub OnGetUnduplicatedEnrollmentYearlyFederalReportDataOperationCompleted(ByVal arg As Object)
            ' GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEvent is the backing
            ' delegate Visual Basic creates for the event. When nobody has subscribed, this check
            ' skips the cast and the allocation, and the result is dropped.
            If (Not (Me.GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast
                ' succeeds for calls started by the overload above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through as they are. On a
                ' failure, Error is set and Results holds no usable report, so subscribers must
                ' check Error and Cancelled before reading the result.
                RaiseEvent GetUnduplicatedEnrollmentYearlyFederalReportDataCompleted(Me, New GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding shape as the federal query with the same two arguments. Only the action
        ''' differs, and it is again split across two literals joined with &amp;.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicatedEnrollmentYearly"& _ 
            "StateReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetUnduplicatedEnrollmentYearlyStateReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum) As String
            ' Invoke finds this method's metadata by the string name, so the literal must match
            ' the method name exactly, although the compiler cannot check it.
            Dim results() As Object = Me.Invoke("GetUnduplicatedEnrollmentYearlyStateReportData", New Object() {selectedYearMonth, invokedFrom})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUnduplicatedEnrollmentYearlyStateReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the service. It only rides along on the returned
            ' IAsyncResult for the caller's own use.
            Return Me.BeginInvoke("GetUnduplicatedEnrollmentYearlyStateReportData", New Object() {selectedYearMonth, invokedFrom}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUnduplicatedEnrollmentYearlyStateReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' When the callback given to the Begin call invokes this method, EndInvoke returns
            ' without waiting, because the exchange has already finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyStateReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum)
            Me.GetUnduplicatedEnrollmentYearlyStateReportDataAsync(selectedYearMonth, invokedFrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnduplicatedEnrollmentYearlyStateReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal userState As Object)
            ' The cached delegate lives in an instance field, so separate CaseLoadServices objects
            ' each bind their own handler.
            If (Me.GetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted Is Nothing) Then
                Me.GetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted = AddressOf Me.OnGetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted
            End If
            ' Returns at once. The report string arrives later through
            ' GetUnduplicatedEnrollmentYearlyStateReportDataCompleted, not as a return value.
            Me.InvokeAsync("GetUnduplicatedEnrollmentYearlyStateReportData", New Object() {selectedYearMonth, invokedFrom}, Me.GetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnduplicatedEnrollmentYearlyStateReportDataOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the finished state report is discarded without raising anything.
            If (Not (Me.GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call still raises the event, with Cancelled set to True, so handlers
                ' subscribed at completion time see success, failure and cancellation alike.
                RaiseEvent GetUnduplicatedEnrollmentYearlyStateReportDataCompleted(Me, New GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This action is a single unbroken literal. The operation takes two more arguments than
        ''' the yearly queries: an agency string and a report selector.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetEnrolleesByAgeRaceReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEnrolleesByAgeRaceReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As Integer) As String
            ' The four values are packed in signature order. reportBY is a plain Integer here, so
            ' a value of 2 goes out as the text 2. The later reports pass StateOfficeReportEnum
            ' instead, which XmlSerializer writes as the member's name.
            Dim results() As Object = Me.Invoke("GetEnrolleesByAgeRaceReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEnrolleesByAgeRaceReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState follow the four report arguments and are not part of the
            ' request.
            Return Me.BeginInvoke("GetEnrolleesByAgeRaceReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEnrolleesByAgeRaceReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' A SoapException raised by the server during the asynchronous exchange is thrown from
            ' here, not from BeginGetEnrolleesByAgeRaceReportData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEnrolleesByAgeRaceReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As Integer)
            Me.GetEnrolleesByAgeRaceReportDataAsync(selectedYearMonth, invokedFrom, selectedAgency, reportBY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEnrolleesByAgeRaceReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As Integer, ByVal userState As Object)
            If (Me.GetEnrolleesByAgeRaceReportDataOperationCompleted Is Nothing) Then
                Me.GetEnrolleesByAgeRaceReportDataOperationCompleted = AddressOf Me.OnGetEnrolleesByAgeRaceReportDataOperationCompleted
            End If
            ' InvokeAsync serializes against the attributed GetEnrolleesByAgeRaceReportData
            ' signature, so this array must list the same four values in the same order as the
            ' blocking call.
            Me.InvokeAsync("GetEnrolleesByAgeRaceReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, Me.GetEnrolleesByAgeRaceReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEnrolleesByAgeRaceReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEnrolleesByAgeRaceReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever was given to the five-argument overload, or Nothing when
                ' the four-argument overload started the call.
                RaiseEvent GetEnrolleesByAgeRaceReportDataCompleted(Me, New GetEnrolleesByAgeRaceReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes six values, the most in this file, including both a service-site ID
        ''' and a grantee ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetParticipationByPriorityCategor"& _ 
            "yEthnicityReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipationByPriorityCategoryEthnicityReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal selectedServiceSiteID As String, ByVal selectedGranteeId As String) As String
            ' The six values are positional. Swapping selectedServiceSiteID and selectedGranteeId,
            ' which are both strings, would compile and serialize without error, yet each ID would
            ' be sent under the other's element.
            Dim results() As Object = Me.Invoke("GetParticipationByPriorityCategoryEthnicityReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY, selectedServiceSiteID, selectedGranteeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipationByPriorityCategoryEthnicityReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal selectedServiceSiteID As String, ByVal selectedGranteeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState come after all six report arguments and are kept on the
            ' client side only.
            Return Me.BeginInvoke("GetParticipationByPriorityCategoryEthnicityReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY, selectedServiceSiteID, selectedGranteeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipationByPriorityCategoryEthnicityReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Gives back the string from the six-argument request that the matching Begin call
            ' started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipationByPriorityCategoryEthnicityReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal selectedServiceSiteID As String, ByVal selectedGranteeId As String)
            Me.GetParticipationByPriorityCategoryEthnicityReportDataAsync(selectedYearMonth, invokedFrom, selectedAgency, reportBY, selectedServiceSiteID, selectedGranteeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipationByPriorityCategoryEthnicityReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal selectedServiceSiteID As String, ByVal selectedGranteeId As String, ByVal userState As Object)
            If (Me.GetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted Is Nothing) Then
                Me.GetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted = AddressOf Me.OnGetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted
            End If
            ' Several calls may be in flight at once on one client. A distinct userState for each
            ' is what lets a subscriber match an event from the shared handler to its call.
            Me.InvokeAsync("GetParticipationByPriorityCategoryEthnicityReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY, selectedServiceSiteID, selectedGranteeId}, Me.GetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipationByPriorityCategoryEthnicityReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipationByPriorityCategoryEthnicityReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are built only after the subscriber check, so no object is
                ' created for an unobserved call.
                RaiseEvent GetParticipationByPriorityCategoryEthnicityReportDataCompleted(Me, New GetParticipationByPriorityCategoryEthnicityReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The repeated word in this operation name appears the same way in the action, the method
        ''' name and the Invoke strings, and all three must agree.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetEnrollmentMonthlyReportRepor"& _ 
            "tData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEnrollmentMonthlyReportReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBy As StateOfficeReportEnum) As String
            ' The order here is agency, then service site, then reportBy. In the priority-category
            ' query, reportBY comes before the service site, so copying an argument array between
            ' the two would misplace values.
            Dim results() As Object = Me.Invoke("GetEnrollmentMonthlyReportReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEnrollmentMonthlyReportReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin call uses the same five-value order as the blocking call, followed by
            ' callback and asyncState.
            Return Me.BeginInvoke("GetEnrollmentMonthlyReportReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEnrollmentMonthlyReportReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEnrollmentMonthlyReportReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBy As StateOfficeReportEnum)
            Me.GetEnrollmentMonthlyReportReportDataAsync(selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEnrollmentMonthlyReportReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBy As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetEnrollmentMonthlyReportReportDataOperationCompleted Is Nothing) Then
                Me.GetEnrollmentMonthlyReportReportDataOperationCompleted = AddressOf Me.OnGetEnrollmentMonthlyReportReportDataOperationCompleted
            End If
            ' Uses the same agency, site, reportBy order as the blocking call, because both
            ' serialize against one signature.
            Me.InvokeAsync("GetEnrollmentMonthlyReportReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBy}, Me.GetEnrollmentMonthlyReportReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEnrollmentMonthlyReportReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEnrollmentMonthlyReportReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the report string only inside these event arguments, and
                ' only when Error is Nothing and Cancelled is False.
                RaiseEvent GetEnrollmentMonthlyReportReportDataCompleted(Me, New GetEnrollmentMonthlyReportReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an agency and a report selector but no service site.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRdmdParticipationPrioritySummar"& _ 
            "yReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRdmdParticipationPrioritySummaryReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum) As String
            ' Four values go out, with reportBY typed as StateOfficeReportEnum.
            Dim results() As Object = Me.Invoke("GetRdmdParticipationPrioritySummaryReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRdmdParticipationPrioritySummaryReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRdmdParticipationPrioritySummaryReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRdmdParticipationPrioritySummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRdmdParticipationPrioritySummaryReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum)
            Me.GetRdmdParticipationPrioritySummaryReportDataAsync(selectedYearMonth, invokedFrom, selectedAgencyId, reportBY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRdmdParticipationPrioritySummaryReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetRdmdParticipationPrioritySummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetRdmdParticipationPrioritySummaryReportDataOperationCompleted = AddressOf Me.OnGetRdmdParticipationPrioritySummaryReportDataOperationCompleted
            End If
            ' Completion for this query is reported only through
            ' GetRdmdParticipationPrioritySummaryReportDataCompleted, and no value is returned to
            ' the caller.
            Me.InvokeAsync("GetRdmdParticipationPrioritySummaryReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, Me.GetRdmdParticipationPrioritySummaryReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRdmdParticipationPrioritySummaryReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRdmdParticipationPrioritySummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRdmdParticipationPrioritySummaryReportDataCompleted(Me, New GetRdmdParticipationPrioritySummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has exactly the same parameter list as the Rdmd summary query, so on the wire the two
        ''' differ only by action and by request element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetEstimatedEligCompRptdPartRepo"& _ 
            "rtData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEstimatedEligCompRptdPartReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum) As String
            ' Because the parameter lists match, the array layout here mirrors the summary query.
            ' Only the operation name string decides which report is requested.
            Dim results() As Object = Me.Invoke("GetEstimatedEligCompRptdPartReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEstimatedEligCompRptdPartReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEstimatedEligCompRptdPartReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEstimatedEligCompRptdPartReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEstimatedEligCompRptdPartReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum)
            Me.GetEstimatedEligCompRptdPartReportDataAsync(selectedYearMonth, invokedFrom, selectedAgencyId, reportBY, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEstimatedEligCompRptdPartReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetEstimatedEligCompRptdPartReportDataOperationCompleted Is Nothing) Then
                Me.GetEstimatedEligCompRptdPartReportDataOperationCompleted = AddressOf Me.OnGetEstimatedEligCompRptdPartReportDataOperationCompleted
            End If
            ' The cached delegate bound just above is what InvokeAsync calls when this exchange
            ' ends.
            Me.InvokeAsync("GetEstimatedEligCompRptdPartReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, Me.GetEstimatedEligCompRptdPartReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEstimatedEligCompRptdPartReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEstimatedEligCompRptdPartReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised synchronously on the context InvokeAsync captured, so a slow
                ' handler delays other work queued on that thread.
                RaiseEvent GetEstimatedEligCompRptdPartReportDataCompleted(Me, New GetEstimatedEligCompRptdPartReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five values in the same order as the monthly enrollment query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetParticipationProcStatsReportDa"& _ 
            "ta", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipationProcStatsReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBY As StateOfficeReportEnum) As String
            ' Agency ID, service-site ID and reportBY are sent exactly as given. No check is made
            ' here for empty or Nothing values.
            Dim results() As Object = Me.Invoke("GetParticipationProcStatsReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBY})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipationProcStatsReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBY As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' For this report, asynchronous use goes through this Begin/End pair, with an optional
            ' AsyncCallback to learn when the call has finished.
            Return Me.BeginInvoke("GetParticipationProcStatsReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBY}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipationProcStatsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the exchange completes if it has not already. Any failure from the
            ' service or transport is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results(0) is the report string the service returned for the five values sent in the
            ' Begin call.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
