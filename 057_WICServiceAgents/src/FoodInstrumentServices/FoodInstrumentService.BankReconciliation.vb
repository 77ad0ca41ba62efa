' Client-side SOAP calls to the remote FoodInstrumentService for EBT issuance pending checks, bank
' reconciliation, flagged and overpriced checks, compliance-buy data, participation figures and
' active food distribution items. Each operation comes in up to three forms: a blocking function
' that calls Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and Async overloads that
' call InvokeAsync and report back through a private completion handler that raises a typed event.
' The Async overloads rely on one callback delegate field per operation, filled in on first use
' and reused by every later call on the same instance. Most operations return a string, while
' GetEBTComplianceBuyData and GetActiveFoodDistributionItems return a DataTable, always read from
' slot 0 of the results array. Option Strict Off permits implicit narrowing, but every result here
' is still converted with an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Queues the clear-as-pending call without blocking; the caller learns the outcome only
        ''' through the EBTIssuanceClearAsEBTPendingCompleted event. The userState object comes back
        ''' unchanged in the event args, so giving each call its own value lets a handler tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub EBTIssuanceClearAsEBTPendingAsync(ByVal FIIssuanceListXML As String, ByVal userState As Object)
            ' The callback delegate is built once per proxy instance and cached in the field, so
            ' later calls reuse it instead of creating a new delegate each time.
            If (Me.EBTIssuanceClearAsEBTPendingOperationCompleted Is Nothing) Then
                Me.EBTIssuanceClearAsEBTPendingOperationCompleted = AddressOf Me.OnEBTIssuanceClearAsEBTPendingOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion handler
            ' below runs on that context, such as a UI thread, rather than on a worker thread. The
            ' one-element array carries the XML list string as the only request parameter.
            Me.InvokeAsync("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML}, Me.EBTIssuanceClearAsEBTPendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous clear finishes, whether it succeeded, failed or was
        ''' cancelled. If no handler is attached to the event, the outcome is dropped, including any
        ''' error from the service.
        ''' </summary>
        Private Sub OnEBTIssuanceClearAsEBTPendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuanceClearAsEBTPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs are raised because this operation hands back no
                ' value. Only Error, Cancelled and UserState reach the listener, so a handler must
                ' check Error to learn whether the clear failed.
                RaiseEvent EBTIssuanceClearAsEBTPendingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is a single constant split into two string pieces. The &amp; is joined
        ''' at compile time, so the break in the middle of a word doesn't change the value sent.
        ''' With Literal use and Wrapped style, each parameter becomes a child element named after
        ''' the VB parameter, so renaming HHid changes the wire message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceIsHouseholdPendingB" & _
            "yHHID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As String
            ' Invoke looks up the proxy method by this name string, so it must stay identical to
            ' the function's own name. The call blocks the current thread until the response
            ' arrives or the proxy's Timeout elapses, and a SOAP fault comes out as an exception
            ' thrown here.
            Dim results() As Object = Me.Invoke("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid})
            ' Slot 0 of the results array holds the operation's return value. If the response
            ' carries no value, CType passes Nothing through as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request under the Begin/End pattern and returns at once. The callback
        ''' receives the IAsyncResult, which must then be passed to
        ''' EndEBTIssuanceIsHouseholdPendingByHHID to collect the answer.
        ''' </summary>
        Public Function BeginEBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any error the request raised,
        ''' so failures show up here and not in the Begin method. Only the IAsyncResult returned by
        ''' the matching Begin call belongs here.
        ''' </summary>
        Public Function EndEBTIssuanceIsHouseholdPendingByHHID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so handlers can't tell concurrent calls of this
        ''' operation apart by their state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByHHIDAsync(ByVal HHid As String)
            Me.EBTIssuanceIsHouseholdPendingByHHIDAsync(HHid, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByHHIDAsync(ByVal HHid As String, ByVal userState As Object)
            If (Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted = AddressOf Me.OnEBTIssuanceIsHouseholdPendingByHHIDOperationCompleted
            End If
            ' The household id is the only request parameter and is sent as given. No check is
            ' made on it here, so an empty or Nothing id is left to the service.
            Me.InvokeAsync("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid}, Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context when the household lookup completes, and raises the typed
        ''' event only when something is listening.
        ''' </summary>
        Private Sub OnEBTIssuanceIsHouseholdPendingByHHIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuanceIsHouseholdPendingByHHIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the clear operation, the raw Results array goes into the typed event args
                ' so the handler can get the returned string. Error is passed along as well, and a
                ' handler should check it before relying on the result.
                RaiseEvent EBTIssuanceIsHouseholdPendingByHHIDCompleted(Me, New EBTIssuanceIsHouseholdPendingByHHIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same split-constant pattern as the household-id lookup; here the request child
        ''' element is named StateWICID, after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceIsHouseholdPendingB" & _
            "yStateWICID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As String
            ' Same shape as the HHID lookup but keyed by the state WIC id. Both return the
            ' service's answer as a raw string, which the proxy doesn't interpret.
            Dim results() As Object = Me.Invoke("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asyncState object is handed back unchanged through the IAsyncResult, which lets the
        ''' callback find its own context.
        ''' </summary>
        Public Function BeginEBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the request; call it exactly once for each Begin call.
        ''' </summary>
        Public Function EndEBTIssuanceIsHouseholdPendingByStateWICID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same as the overload below, with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByStateWICIDAsync(ByVal StateWICID As String)
            Me.EBTIssuanceIsHouseholdPendingByStateWICIDAsync(StateWICID, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByStateWICIDAsync(ByVal StateWICID As String, ByVal userState As Object)
            ' The delegate field is checked and set without a lock, so it is built the first time
            ' the method runs and reused after that.
            If (Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted = AddressOf Me.OnEBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted
            End If
            ' The state WIC id string is the single element of the parameter array and is sent
            ' unchanged.
            Me.InvokeAsync("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID}, Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached; the completed call's result and error
            ' are then dropped.
            If (Not (Me.EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the
                ' InvokeCompletedEventArgs into the typed args in that order.
                RaiseEvent EBTIssuanceIsHouseholdPendingByStateWICIDCompleted(Me, New EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the compression attribute comes first in the list. The order of attributes in the
        ''' list doesn't change how either of them is applied.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuancePending", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EBTIssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date) As String
            ' The values sit in the array in the same order as the function's parameters
            ' (StateWICID, FDTU, LDTU) because Invoke maps array positions onto those parameters.
            ' Swapping the two dates in the array would send each date under the other's element
            ' name. Dates are serialized as xsd:dateTime values.
            Dim results() As Object = Me.Invoke("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameter array must keep the same three-value order as the blocking call, or the
        ''' service receives the dates swapped.
        ''' </summary>
        Public Function BeginEBTIssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string the blocking call would have returned, or rethrows that call's
        ''' error.
        ''' </summary>
        Public Function EndEBTIssuancePending(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state; the three query values are forwarded unchanged.
        ''' </summary>
        Public Overloads Sub EBTIssuancePendingAsync(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date)
            Me.EBTIssuancePendingAsync(StateWICID, FDTU, LDTU, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuancePendingAsync(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal userState As Object)
            ' Fills the cached completion delegate on first use so every pending-issuance call on
            ' this instance shares it.
            If (Me.EBTIssuancePendingOperationCompleted Is Nothing) Then
                Me.EBTIssuancePendingOperationCompleted = AddressOf Me.OnEBTIssuancePendingOperationCompleted
            End If
            ' The same three-value array as the blocking call is built again here; keep the two in
            ' step when parameters change.
            Me.InvokeAsync("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU}, Me.EBTIssuancePendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuancePendingOperationCompleted(ByVal arg As Object)
            ' Skips the typed event entirely when no one has subscribed, so an unobserved failure
            ' leaves no trace.
            If (Not (Me.EBTIssuancePendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw results so a listener can read the returned
                ' string after checking Error.
                RaiseEvent EBTIssuancePendingCompleted(Me, New EBTIssuancePendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AsSummary goes out as an xsd:boolean element. The two dates and the flag must stay in
        ''' the same order in every array built below.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/LoadBankReconciliationControl", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadBankReconciliationControl(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean) As String
            ' Blocks until the reconciliation data arrives; a SOAP fault or a timeout is thrown
            ' from here to the caller.
            Dim results() As Object = Me.Invoke("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Builds the same FromDate, ToDate, AsSummary array as the blocking call and starts the
        ''' request without waiting.
        ''' </summary>
        Public Function BeginLoadBankReconciliationControl(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call only with the IAsyncResult from BeginLoadBankReconciliationControl; any error from
        ''' the request is rethrown here.
        ''' </summary>
        Public Function EndLoadBankReconciliationControl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the event args can't identify which call they
        ''' belong to.
        ''' </summary>
        Public Overloads Sub LoadBankReconciliationControlAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean)
            Me.LoadBankReconciliationControlAsync(FromDate, ToDate, AsSummary, Nothing)
        End Sub
        
        Public Overloads Sub LoadBankReconciliationControlAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean, ByVal userState As Object)
            ' Caches the completion delegate the first time the method runs on this instance.
            If (Me.LoadBankReconciliationControlOperationCompleted Is Nothing) Then
                Me.LoadBankReconciliationControlOperationCompleted = AddressOf Me.OnLoadBankReconciliationControlOperationCompleted
            End If
            ' The completion delegate is handed to InvokeAsync, which calls it once the response
            ' or an error arrives.
            Me.InvokeAsync("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary}, Me.LoadBankReconciliationControlOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadBankReconciliationControlOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists; otherwise the completed call's
            ' result is discarded.
            If (Not (Me.LoadBankReconciliationControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results, error, cancellation flag and user state to the typed
                ' event args.
                RaiseEvent LoadBankReconciliationControlCompleted(Me, New LoadBankReconciliationControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range and returns the service's answer as a string; the range isn't checked
        ''' here, so a FromDate later than ToDate is sent as given.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFlaggedChecks", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFlaggedChecks(ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' Two-element array in parameter order, FromDate then ToDate; Invoke blocks until the
            ' response comes back.
            Dim results() As Object = Me.Invoke("GetFlaggedChecks", New Object() {FromDate, ToDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the flagged-checks query without waiting; the callback runs when the response or
        ''' an error is ready.
        ''' </summary>
        Public Function BeginGetFlaggedChecks(ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFlaggedChecks", New Object() {FromDate, ToDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the string result and rethrows any error raised by the request.
        ''' </summary>
        Public Function EndGetFlaggedChecks(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetFlaggedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetFlaggedChecksAsync(FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFlaggedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' The completion delegate is built only once per instance and then reused.
            If (Me.GetFlaggedChecksOperationCompleted Is Nothing) Then
                Me.GetFlaggedChecksOperationCompleted = AddressOf Me.OnGetFlaggedChecksOperationCompleted
            End If
            ' Sends the same two dates as the blocking call, with the cached delegate as the
            ' completion callback.
            Me.InvokeAsync("GetFlaggedChecks", New Object() {FromDate, ToDate}, Me.GetFlaggedChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFlaggedChecksOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached, so errors from an unobserved call are
            ' lost.
            If (Not (Me.GetFlaggedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry the results array so the handler can read the flagged-checks
                ' string.
                RaiseEvent GetFlaggedChecksCompleted(Me, New GetFlaggedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same date-range shape as GetFlaggedChecks but a different operation name and SOAP
        ''' action; keep the name string below identical to the function name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOverpricedChecks", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOverpricedChecks(ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' FromDate and ToDate are sent positionally, and the first result slot is converted to
            ' a string.
            Dim results() As Object = Me.Invoke("GetOverpricedChecks", New Object() {FromDate, ToDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the overpriced-checks query; pass the returned IAsyncResult to
        ''' EndGetOverpricedChecks.
        ''' </summary>
        Public Function BeginGetOverpricedChecks(ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOverpricedChecks", New Object() {FromDate, ToDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the request; otherwise returns slot 0 as a string.
        ''' </summary>
        Public Function EndGetOverpricedChecks(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetOverpricedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetOverpricedChecksAsync(FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetOverpricedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' The delegate field is set the first time the method runs on this instance and reused
            ' after that.
            If (Me.GetOverpricedChecksOperationCompleted Is Nothing) Then
                Me.GetOverpricedChecksOperationCompleted = AddressOf Me.OnGetOverpricedChecksOperationCompleted
            End If
            ' Queues the request with the same two dates and the cached completion callback.
            Me.InvokeAsync("GetOverpricedChecks", New Object() {FromDate, ToDate}, Me.GetOverpricedChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOverpricedChecksOperationCompleted(ByVal arg As Object)
            ' Listener check first; without a subscriber the completion is ignored.
            If (Not (Me.GetOverpricedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results into the typed overpriced-checks args together with the
                ' error and state.
                RaiseEvent GetOverpricedChecksCompleted(Me, New GetOverpricedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only string-keyed call here that returns a DataTable. XmlSerializer rebuilds the
        ''' table from the response, so the server's schema decides its columns.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTComplianceBuyData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTComplianceBuyData(ByVal StateWicId As String) As System.Data.DataTable
            ' A single-element array holds the state WIC id; the call blocks until the table is
            ' received.
            Dim results() As Object = Me.Invoke("GetEBTComplianceBuyData", New Object() {StateWicId})
            ' Slot 0 is converted to DataTable; nothing in these methods sends changes made to the
            ' table back to the service.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Starts the compliance-buy request under the Begin/End pattern.
        ''' </summary>
        Public Function BeginGetEBTComplianceBuyData(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTComplianceBuyData", New Object() {StateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the deserialized DataTable from slot 0, or rethrows the request's error.
        ''' </summary>
        Public Function EndGetEBTComplianceBuyData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetEBTComplianceBuyDataAsync(ByVal StateWicId As String)
            Me.GetEBTComplianceBuyDataAsync(StateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetEBTComplianceBuyDataAsync(ByVal StateWicId As String, ByVal userState As Object)
            ' The completion delegate is built once and then kept in the field.
            If (Me.GetEBTComplianceBuyDataOperationCompleted Is Nothing) Then
                Me.GetEBTComplianceBuyDataOperationCompleted = AddressOf Me.OnGetEBTComplianceBuyDataOperationCompleted
            End If
            ' The state WIC id is the single request parameter, sent as given.
            Me.InvokeAsync("GetEBTComplianceBuyData", New Object() {StateWicId}, Me.GetEBTComplianceBuyDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTComplianceBuyDataOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is subscribed.
            If (Not (Me.GetEBTComplianceBuyDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array carrying the table goes into the typed args for the listener.
                RaiseEvent GetEBTComplianceBuyDataCompleted(Me, New GetEBTComplianceBuyDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ParticipationCYM is passed as a plain string; its format isn't checked anywhere in this
        ''' proxy, so the service alone decides whether it is acceptable.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetInitAndCloseoutParticipatio" & _
            "n", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInitAndCloseoutParticipation(ByVal ParticipationCYM As String) As String
            ' One-element array; the call blocks, and the string answer comes from slot 0.
            Dim results() As Object = Me.Invoke("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the participation query; the caller must later call
        ''' EndGetInitAndCloseoutParticipation.
        ''' </summary>
        Public Function BeginGetInitAndCloseoutParticipation(ByVal ParticipationCYM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any request failure, otherwise returns slot 0 as a string.
        ''' </summary>
        Public Function EndGetInitAndCloseoutParticipation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetInitAndCloseoutParticipationAsync(ByVal ParticipationCYM As String)
            Me.GetInitAndCloseoutParticipationAsync(ParticipationCYM, Nothing)
        End Sub
        
        Public Overloads Sub GetInitAndCloseoutParticipationAsync(ByVal ParticipationCYM As String, ByVal userState As Object)
            ' Fills the cached delegate the first time the method runs.
            If (Me.GetInitAndCloseoutParticipationOperationCompleted Is Nothing) Then
                Me.GetInitAndCloseoutParticipationOperationCompleted = AddressOf Me.OnGetInitAndCloseoutParticipationOperationCompleted
            End If
            ' Queues the request with the single participation string and the cached completion
            ' callback.
            Me.InvokeAsync("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM}, Me.GetInitAndCloseoutParticipationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInitAndCloseoutParticipationOperationCompleted(ByVal arg As Object)
            ' Drops the completion if nobody subscribed to the event.
            If (Not (Me.GetInitAndCloseoutParticipationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancellation and user state to the typed participation
                ' args.
                RaiseEvent GetInitAndCloseoutParticipationCompleted(Me, New GetInitAndCloseoutParticipationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StartDate and EndDate are serialized as xsd:dateTime and sent in that order; the range
        ''' isn't validated here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTReconciliationData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTReconciliationData(ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' Blocks until the reconciliation string is returned or the request throws.
            Dim results() As Object = Me.Invoke("GetEBTReconciliationData", New Object() {StartDate, EndDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the reconciliation request; the dates must stay in the same order as in the
        ''' blocking call.
        ''' </summary>
        Public Function BeginGetEBTReconciliationData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTReconciliationData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the string result, or rethrows the error raised by the request.
        ''' </summary>
        Public Function EndGetEBTReconciliationData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetEBTReconciliationDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEBTReconciliationDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetEBTReconciliationDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Builds the completion delegate the first time only.
            If (Me.GetEBTReconciliationDataOperationCompleted Is Nothing) Then
                Me.GetEBTReconciliationDataOperationCompleted = AddressOf Me.OnGetEBTReconciliationDataOperationCompleted
            End If
            ' Queues the request with the two dates and the cached callback.
            Me.InvokeAsync("GetEBTReconciliationData", New Object() {StartDate, EndDate}, Me.GetEBTReconciliationDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTReconciliationDataOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion, including any error, is ignored.
            If (Not (Me.GetEBTReconciliationDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive the results array so the listener can read the reconciliation
                ' string.
                RaiseEvent GetEBTReconciliationDataCompleted(Me, New GetEBTReconciliationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the wrapped request element has no children; the answer is a
        ''' DataTable built from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetActiveFoodDistributionItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetActiveFoodDistributionItems() As System.Data.DataTable
            ' New Object(-1) {} declares an upper bound of -1, which gives a zero-length array:
            ' one parameter slot for each of the method's zero parameters.
            Dim results() As Object = Me.Invoke("GetActiveFoodDistributionItems", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
    End Class
    
End Namespace
