' Blocking, Begin/End and event-based client calls to a SOAP service's CaseLoadServices
' operations, each sending its arguments and returning the single string the service replies with.
' All the transport work is inherited from SoapHttpClientProtocol: blocking methods go through
' Invoke, Begin/End pairs through BeginInvoke and EndInvoke, and the ...Async overloads through
' InvokeAsync with a callback delegate that is created on first use and stored in a field. When an
' event-based call finishes, its On...OperationCompleted handler wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event. Each operation-name string, the method's own name and its SoapDocumentMethodAttribute
' must stay in step, because Invoke finds the method's SOAP metadata by that name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.LocalCache.CompressionSoapExtension

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the event-based SaveCountyMunicipalityCaseload call. InvokeAsync
        ''' posts it through the synchronization context captured when the call started, so a UI
        ''' handler runs on the thread that began the call.
        ''' </summary>
        Private Sub OnSaveCountyMunicipalityCaseloadOperationCompleted(ByVal arg As Object)
            ' SaveCountyMunicipalityCaseloadCompletedEvent is the backing delegate Visual Basic
            ' creates for the event. When no handler is attached it is Nothing, and the outcome is
            ' dropped without building an args object.
            If (Not (Me.SaveCountyMunicipalityCaseloadCompletedEvent) Is Nothing) Then
                ' On the InvokeAsync path the argument is always an InvokeCompletedEventArgs, so
                ' the cast holds there. Any other caller passing a different type would get an
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A failed or
                ' cancelled call still raises the event, so handlers must check Error and
                ' Cancelled before using the result.
                RaiseEvent SaveCountyMunicipalityCaseloadCompleted(Me, New SaveCountyMunicipalityCaseloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fixes the SOAPAction URI and the request and response namespaces the service matches on.
        ''' With Literal use and Wrapped style, clinicId is written as a child element of a
        ''' GetEligibleEstimates element. Every operation in this file also carries
        ''' CompressionSoapExtensionAttribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetEligibleEstimates", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetEligibleEstimates(ByVal clinicId As String) As String
            ' Invoke blocks until the reply is read and finds the method's metadata by this
            ' string, so the string must equal the method's name. A SOAP fault returned by the
            ' service is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("GetEligibleEstimates", New Object() {clinicId})
            ' With Wrapped style the return value is element 0 of results. An empty return element
            ' yields Nothing, which CType passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs on a worker thread when the
        ''' call completes, and asyncState is returned as the AsyncState of the IAsyncResult.
        ''' </summary>
        Public Function BeginGetEligibleEstimates(ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEligibleEstimates", New Object() {clinicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetEligibleEstimates. It waits if the
        ''' call is still running, and any transport error or SOAP fault from that call is thrown
        ''' here rather than in the callback.
        ''' </summary>
        Public Function EndGetEligibleEstimates(ByVal asyncResult As System.IAsyncResult) As String
            ' The results array has the same layout as in the blocking call, so the return value
            ' is again at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so calls started through this overload cannot be told apart
        ''' by UserState in the Completed handler.
        ''' </summary>
        Public Overloads Sub GetEligibleEstimatesAsync(ByVal clinicId As String)
            Me.GetEligibleEstimatesAsync(clinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the Completed event args. A non-Nothing value must not equal the
        ''' userState of a call still pending on this proxy, or InvokeAsync throws, so give each
        ''' concurrent call its own object.
        ''' </summary>
        Public Overloads Sub GetEligibleEstimatesAsync(ByVal clinicId As String, ByVal userState As Object)
            ' The delegate is built on the first async call and kept in the field, so every later
            ' call reuses the same SendOrPostCallback instead of allocating a new one.
            If (Me.GetEligibleEstimatesOperationCompleted Is Nothing) Then
                Me.GetEligibleEstimatesOperationCompleted = AddressOf Me.OnGetEligibleEstimatesOperationCompleted
            End If
            ' Returns at once. The outcome reaches callers only through the
            ' GetEligibleEstimatesCompleted event raised by
            ' OnGetEligibleEstimatesOperationCompleted, and a server failure is not thrown here.
            Me.InvokeAsync("GetEligibleEstimates", New Object() {clinicId}, Me.GetEligibleEstimatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context InvokeAsync captured and raises GetEligibleEstimatesCompleted only
        ''' when a handler is attached. Error and Cancelled travel inside the args rather than being
        ''' thrown.
        ''' </summary>
        Private Sub OnGetEligibleEstimatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEligibleEstimatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEligibleEstimatesCompleted(Me, New GetEligibleEstimatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order of attributes in this list has no effect. The binding settings match the other
        ''' operations; only the SOAPAction differs.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveEligibleEstimates", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEligibleEstimates(ByVal eligibleEstimatesXml As String) As String
            ' The XML travels as an ordinary string, so the serializer escapes its markup inside
            ' the SOAP body. For example, "<Row>" is sent as "&lt;Row&gt;", and the service reads
            ' back the original text. Escaping makes the payload larger than the raw XML.
            Dim results() As Object = Me.Invoke("SaveEligibleEstimates", New Object() {eligibleEstimatesXml})
            ' results(0) is the string the service returns for the save, or Nothing when the reply
            ' element is empty.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The XML string is placed in the argument array exactly as given, and it is escaped on
        ''' the wire just as in the blocking call.
        ''' </summary>
        Public Function BeginSaveEligibleEstimates(ByVal eligibleEstimatesXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEligibleEstimates", New Object() {eligibleEstimatesXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any transport error or SOAP fault from the save started by BeginSaveEligibleEstimates is
        ''' thrown here.
        ''' </summary>
        Public Function EndSaveEligibleEstimates(ByVal asyncResult As System.IAsyncResult) As String
            ' results(0) holds the service's reply string, the same value the blocking
            ' SaveEligibleEstimates would return.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEligibleEstimatesAsync(ByVal eligibleEstimatesXml As String)
            Me.SaveEligibleEstimatesAsync(eligibleEstimatesXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync checks only userState for conflicts with pending calls. The same XML string
        ''' may be sent by several concurrent calls as long as each has a distinct userState or
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub SaveEligibleEstimatesAsync(ByVal eligibleEstimatesXml As String, ByVal userState As Object)
            If (Me.SaveEligibleEstimatesOperationCompleted Is Nothing) Then
                Me.SaveEligibleEstimatesOperationCompleted = AddressOf Me.OnSaveEligibleEstimatesOperationCompleted
            End If
            ' Returns before the reply arrives. A failed save appears only as Error on
            ' SaveEligibleEstimatesCompleted, so a caller that ignores the event never learns of
            ' it.
            Me.InvokeAsync("SaveEligibleEstimates", New Object() {eligibleEstimatesXml}, Me.SaveEligibleEstimatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips building the args when no handler is attached to SaveEligibleEstimatesCompleted,
        ''' so an unobserved save's result and error are discarded.
        ''' </summary>
        Private Sub OnSaveEligibleEstimatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEligibleEstimatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEligibleEstimatesCompleted(Me, New SaveEligibleEstimatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' month is a String here, unlike the Integer month of the report operations. It is sent as
        ''' whatever text the caller formats, with no range or format check on this side.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveEligibleEstimatesMonth", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEligibleEstimatesMonth(ByVal month As String) As String
            ' No local validation happens before the request; an unexpected month text is judged
            ' only by the service.
            Dim results() As Object = Me.Invoke("SaveEligibleEstimatesMonth", New Object() {month})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the same save; asyncState is returned on the IAsyncResult for the
        ''' callback to read.
        ''' </summary>
        Public Function BeginSaveEligibleEstimatesMonth(ByVal month As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEligibleEstimatesMonth", New Object() {month}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginSaveEligibleEstimatesMonth, and throws any
        ''' failure of that call.
        ''' </summary>
        Public Function EndSaveEligibleEstimatesMonth(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEligibleEstimatesMonthAsync(ByVal month As String)
            Me.SaveEligibleEstimatesMonthAsync(month, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own callback field, separate from SaveEligibleEstimates, so the two saves raise
        ''' different Completed events.
        ''' </summary>
        Public Overloads Sub SaveEligibleEstimatesMonthAsync(ByVal month As String, ByVal userState As Object)
            If (Me.SaveEligibleEstimatesMonthOperationCompleted Is Nothing) Then
                Me.SaveEligibleEstimatesMonthOperationCompleted = AddressOf Me.OnSaveEligibleEstimatesMonthOperationCompleted
            End If
            Me.InvokeAsync("SaveEligibleEstimatesMonth", New Object() {month}, Me.SaveEligibleEstimatesMonthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveEligibleEstimatesMonthCompleted only when a handler is attached; otherwise
        ''' the reply is dropped.
        ''' </summary>
        Private Sub OnSaveEligibleEstimatesMonthOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEligibleEstimatesMonthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEligibleEstimatesMonthCompleted(Me, New SaveEligibleEstimatesMonthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name, SOAPAction and wrapper element all use the spelling
        ''' GetFormualUsageItems. The service matches that exact text, so changing it in one place
        ''' alone would stop the call from being recognised.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFormualUsageItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFormualUsageItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer) As String
            ' Arguments are matched to parameters by position, so the array must follow the
            ' signature's order. For a call with month 3, the value 3 sits at index 4 and year at
            ' index 5. The Integer values are boxed and written as plain numbers.
            Dim results() As Object = Me.Invoke("GetFormualUsageItems", New Object() {agencyId, clinicId, wicStatus, formula, month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Builds the same six-element array in the same order, followed by the callback and state
        ''' that BeginInvoke needs.
        ''' </summary>
        Public Function BeginGetFormualUsageItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFormualUsageItems", New Object() {agencyId, clinicId, wicStatus, formula, month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any error from the call begun by BeginGetFormualUsageItems and otherwise returns
        ''' the string at index 0.
        ''' </summary>
        Public Function EndGetFormualUsageItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFormualUsageItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer)
            Me.GetFormualUsageItemsAsync(agencyId, clinicId, wicStatus, formula, month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both async overloads end here and share the single
        ''' GetFormualUsageItemsOperationCompleted delegate.
        ''' </summary>
        Public Overloads Sub GetFormualUsageItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetFormualUsageItemsOperationCompleted Is Nothing) Then
                Me.GetFormualUsageItemsOperationCompleted = AddressOf Me.OnGetFormualUsageItemsOperationCompleted
            End If
            ' The array order here must match the blocking call's order, or the service would read
            ' month as year and so on.
            Me.InvokeAsync("GetFormualUsageItems", New Object() {agencyId, clinicId, wicStatus, formula, month, year}, Me.GetFormualUsageItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished call's outcome to GetFormualUsageItemsCompleted only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetFormualUsageItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFormualUsageItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFormualUsageItemsCompleted(Me, New GetFormualUsageItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Month and Year are capitalised, and with Wrapped literal style the parameter names
        ''' become the request element names. Renaming them changes the XML the service reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetEnrolledVsCaseloadAssignedItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetEnrolledVsCaseloadAssignedItems(ByVal Month As Integer, ByVal Year As Integer) As String
            ' Two Integer arguments in signature order, Month then Year.
            Dim results() As Object = Me.Invoke("GetEnrolledVsCaseloadAssignedItems", New Object() {Month, Year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start with the same two-element argument array as the blocking call.
        ''' </summary>
        Public Function BeginGetEnrolledVsCaseloadAssignedItems(ByVal Month As Integer, ByVal Year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEnrolledVsCaseloadAssignedItems", New Object() {Month, Year}, callback, asyncState)
        End Function
        
        Public Function EndGetEnrolledVsCaseloadAssignedItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEnrolledVsCaseloadAssignedItemsAsync(ByVal Month As Integer, ByVal Year As Integer)
            Me.GetEnrolledVsCaseloadAssignedItemsAsync(Month, Year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate on first use, then hands the call to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetEnrolledVsCaseloadAssignedItemsAsync(ByVal Month As Integer, ByVal Year As Integer, ByVal userState As Object)
            If (Me.GetEnrolledVsCaseloadAssignedItemsOperationCompleted Is Nothing) Then
                Me.GetEnrolledVsCaseloadAssignedItemsOperationCompleted = AddressOf Me.OnGetEnrolledVsCaseloadAssignedItemsOperationCompleted
            End If
            Me.InvokeAsync("GetEnrolledVsCaseloadAssignedItems", New Object() {Month, Year}, Me.GetEnrolledVsCaseloadAssignedItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished call's outcome and raises GetEnrolledVsCaseloadAssignedItemsCompleted
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnGetEnrolledVsCaseloadAssignedItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEnrolledVsCaseloadAssignedItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEnrolledVsCaseloadAssignedItemsCompleted(Me, New GetEnrolledVsCaseloadAssignedItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameters are month and year in lower case, so this request's elements are named
        ''' month and year, unlike those of GetEnrolledVsCaseloadAssignedItems.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadReportedParticipationVsCaseloadAssigned", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function LoadReportedParticipationVsCaseloadAssigned(ByVal month As Integer, ByVal year As Integer) As String
            ' The array order must stay month, then year, to match the parameters.
            Dim results() As Object = Me.Invoke("LoadReportedParticipationVsCaseloadAssigned", New Object() {month, year})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadReportedParticipationVsCaseloadAssigned(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadReportedParticipationVsCaseloadAssigned", New Object() {month, year}, callback, asyncState)
        End Function
        
        Public Function EndLoadReportedParticipationVsCaseloadAssigned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadReportedParticipationVsCaseloadAssignedAsync(ByVal month As Integer, ByVal year As Integer)
            Me.LoadReportedParticipationVsCaseloadAssignedAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate on first use, then starts the call through
        ''' InvokeAsync with the caller's userState.
        ''' </summary>
        Public Overloads Sub LoadReportedParticipationVsCaseloadAssignedAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.LoadReportedParticipationVsCaseloadAssignedOperationCompleted Is Nothing) Then
                Me.LoadReportedParticipationVsCaseloadAssignedOperationCompleted = AddressOf Me.OnLoadReportedParticipationVsCaseloadAssignedOperationCompleted
            End If
            Me.InvokeAsync("LoadReportedParticipationVsCaseloadAssigned", New Object() {month, year}, Me.LoadReportedParticipationVsCaseloadAssignedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LoadReportedParticipationVsCaseloadAssignedCompleted only when a handler is
        ''' attached; errors are delivered in the args.
        ''' </summary>
        Private Sub OnLoadReportedParticipationVsCaseloadAssignedOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadReportedParticipationVsCaseloadAssignedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadReportedParticipationVsCaseloadAssignedCompleted(Me, New LoadReportedParticipationVsCaseloadAssignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' reportBy is a plain Integer, so its number is sent as is, whereas
        ''' GetNonParticipationReasonItems takes the StateOfficeReportEnum type. isEnrollment is
        ''' written as true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMigrantReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMigrantReportItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As Integer, ByVal isEnrollment As Boolean) As String
            ' Five arguments in signature order: agencyId, month, year, reportBy, isEnrollment.
            Dim results() As Object = Me.Invoke("GetMigrantReportItems", New Object() {agencyId, month, year, reportBy, isEnrollment})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMigrantReportItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As Integer, ByVal isEnrollment As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMigrantReportItems", New Object() {agencyId, month, year, reportBy, isEnrollment}, callback, asyncState)
        End Function
        
        Public Function EndGetMigrantReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMigrantReportItemsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As Integer, ByVal isEnrollment As Boolean)
            Me.GetMigrantReportItemsAsync(agencyId, month, year, reportBy, isEnrollment, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate on first use, then passes the five arguments and
        ''' userState to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetMigrantReportItemsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportBy As Integer, ByVal isEnrollment As Boolean, ByVal userState As Object)
            If (Me.GetMigrantReportItemsOperationCompleted Is Nothing) Then
                Me.GetMigrantReportItemsOperationCompleted = AddressOf Me.OnGetMigrantReportItemsOperationCompleted
            End If
            Me.InvokeAsync("GetMigrantReportItems", New Object() {agencyId, month, year, reportBy, isEnrollment}, Me.GetMigrantReportItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMigrantReportItemsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetMigrantReportItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMigrantReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMigrantReportItemsCompleted(Me, New GetMigrantReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportBy is an enum, which the XML serializer writes as the member's name, or its
        ''' XmlEnum text, rather than its number. The member names therefore have to match what the
        ''' service expects.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetNonParticipationReasonItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNonParticipationReasonItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal ReportBy As StateOfficeReportEnum) As String
            ' For a non-flags enum, an integer cast to StateOfficeReportEnum that matches no
            ' member cannot be written as a name, so serialization fails before the request is
            ' sent.
            Dim results() As Object = Me.Invoke("GetNonParticipationReasonItems", New Object() {agencyId, month, year, ReportBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The enum is placed in the array as given and is subject to the same name-based
        ''' serialization when the request is written.
        ''' </summary>
        Public Function BeginGetNonParticipationReasonItems(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonParticipationReasonItems", New Object() {agencyId, month, year, ReportBy}, callback, asyncState)
        End Function
        
        Public Function EndGetNonParticipationReasonItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonParticipationReasonItemsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal ReportBy As StateOfficeReportEnum)
            Me.GetNonParticipationReasonItemsAsync(agencyId, month, year, ReportBy, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate on first use, then starts the call with the four
        ''' arguments and userState.
        ''' </summary>
        Public Overloads Sub GetNonParticipationReasonItemsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetNonParticipationReasonItemsOperationCompleted Is Nothing) Then
                Me.GetNonParticipationReasonItemsOperationCompleted = AddressOf Me.OnGetNonParticipationReasonItemsOperationCompleted
            End If
            Me.InvokeAsync("GetNonParticipationReasonItems", New Object() {agencyId, month, year, ReportBy}, Me.GetNonParticipationReasonItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetNonParticipationReasonItemsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetNonParticipationReasonItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonParticipationReasonItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonParticipationReasonItemsCompleted(Me, New GetNonParticipationReasonItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' startDate and endDate are sent as xs:dateTime text. Each Date's Kind decides whether a
        ''' time zone offset is written, so Local and Unspecified values of the same clock time
        ''' produce different text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetCompPreAndPostCertItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCompPreAndPostCertItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The dates are not checked against each other; an endDate before startDate is sent as
            ' is.
            Dim results() As Object = Me.Invoke("GetCompPreAndPostCertItems", New Object() {agencyId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start with the same three-element argument array, in the order agencyId,
        ''' startDate, endDate.
        ''' </summary>
        Public Function BeginGetCompPreAndPostCertItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompPreAndPostCertItems", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetCompPreAndPostCertItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCompPreAndPostCertItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetCompPreAndPostCertItemsAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate on first use, then passes the dates and userState
        ''' to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetCompPreAndPostCertItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetCompPreAndPostCertItemsOperationCompleted Is Nothing) Then
                Me.GetCompPreAndPostCertItemsOperationCompleted = AddressOf Me.OnGetCompPreAndPostCertItemsOperationCompleted
            End If
            Me.InvokeAsync("GetCompPreAndPostCertItems", New Object() {agencyId, startDate, endDate}, Me.GetCompPreAndPostCertItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCompPreAndPostCertItemsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetCompPreAndPostCertItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompPreAndPostCertItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompPreAndPostCertItemsCompleted(Me, New GetCompPreAndPostCertItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines a date range with a StateOfficeReportEnum, so both the Kind-dependent date text
        ''' and the enum-name rule apply to this request. The parameter is spelled agencyID, and
        ''' that spelling becomes its request element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetBFCertificationPeriods", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBFCertificationPeriods(ByVal agencyID As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As StateOfficeReportEnum) As String
            ' Blocks the calling thread until the reply arrives; results(0) is the string the
            ' service returns, or Nothing when the reply element is empty.
            Dim results() As Object = Me.Invoke("GetBFCertificationPeriods", New Object() {agencyID, startDate, endDate, reportType})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
