' Client-side proxy for a SOAP web service about food instruments. Each remote operation is
' exposed in up to four shapes: a blocking call through Invoke, a Begin/End pair built on
' IAsyncResult, and event-based Async overloads. In the event-based shape, InvokeAsync posts
' completion to a cached delegate, whose private handler raises the matching Completed event.
' Every shape names the operation by string and passes its arguments as a positional object array.
' The framework builds the SOAP message from the attributes on the proxy method with that name.
' Responses come back as an object array whose first element is the return value. End calls must
' receive the IAsyncResult from the matching Begin call.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetListOfPaidItemsWithoutIssuance(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the server. The name string must match a proxy
            ' method carrying SoapDocumentMethodAttribute, because the framework reads the SOAP
            ' action and XML shape from that method's metadata, not from this one. callback fires
            ' when the response arrives, and asyncState comes back on the returned IAsyncResult.
            Return Me.BeginInvoke("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetListOfPaidItemsWithoutIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. Any SOAP fault or transport error
            ' surfaces here, not at Begin time, so callers must wrap End calls rather than Begin
            ' calls in error handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 of the response array is the return value. If it is Nothing, CType passes
            ' Nothing through instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            ' Using Nothing as userState leaves the Completed event's UserState empty, so
            ' concurrent calls of this operation cannot be told apart by their handlers.
            Me.GetListOfPaidItemsWithoutIssuanceAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused for every later call
            ' of this operation, so no new delegate is built per request.
            If (Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted Is Nothing) Then
                Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted = AddressOf Me.OnGetListOfPaidItemsWithoutIssuanceOperationCompleted
            End If
            ' Queues the request and returns immediately. When the reply or an error arrives, the
            ' framework hands an InvokeCompletedEventArgs to the cached delegate, which routes it
            ' to the private handler below. userState rides along and is also the key CancelAsync
            ' takes to cancel this particular call.
            Me.InvokeAsync("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear}, Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework's untyped completion callback to this operation's typed public
        ''' event.
        ''' </summary>
        Private Sub OnGetListOfPaidItemsWithoutIssuanceOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field so that no event-args object is built when
            ' nobody has subscribed.
            If (Not (Me.GetListOfPaidItemsWithoutIssuanceCompletedEvent) Is Nothing) Then
                ' The object posted by InvokeAsync to this callback is always an
                ' InvokeCompletedEventArgs, so this cast holds for every completion routed here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is forwarded together with Error, Cancelled and UserState.
                ' Those flags tell a handler whether the array holds a usable reply before it
                ' reads the value.
                RaiseEvent GetListOfPaidItemsWithoutIssuanceCompleted(Me, New GetListOfPaidItemsWithoutIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetListOfPaidItemsWithoutIssuanceMN", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute>  _
        Public Function GetListOfPaidItemsWithoutIssuanceMN(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' Blocking call that sends SelectedMonth then SelectedYear. With wrapped literal
            ' style, each argument becomes a child element named after the parameter, so renaming
            ' or reordering the parameters changes the message the service receives.
            Dim results() As Object = Me.Invoke("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear})
            ' A returned value sits at index 0. Any ByRef parameters would follow it, and this
            ' method has none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetListOfPaidItemsWithoutIssuanceMN(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the call above. It shares that method's attributes, including
            ' the compression attribute, because the framework finds the metadata by the name
            ' string.
            Return Me.BeginInvoke("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetListOfPaidItemsWithoutIssuanceMN(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults from the MN operation are raised here. Passing an IAsyncResult from a
            ' different Begin call is not valid.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is cast to String without parsing. Any structure inside the text is left
            ' for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceMNAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            ' Delegates to the full overload with no userState, so handlers receive Nothing as
            ' UserState.
            Me.GetListOfPaidItemsWithoutIssuanceMNAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceMNAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            ' The delegate for this operation is created lazily on first call and cached, so every
            ' MN Async call funnels into the same handler.
            If (Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted Is Nothing) Then
                Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted = AddressOf Me.OnGetListOfPaidItemsWithoutIssuanceMNOperationCompleted
            End If
            ' The argument array must list values in the same order as the parameters of the
            ' method named by the string, because the framework maps them by position.
            Me.InvokeAsync("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear}, Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an MN async call finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetListOfPaidItemsWithoutIssuanceMNOperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is dropped silently, including any error it
            ' carries.
            If (Not (Me.GetListOfPaidItemsWithoutIssuanceMNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's results in this operation's typed args. The error and
                ' cancellation flags pass through unchanged.
                RaiseEvent GetListOfPaidItemsWithoutIssuanceMNCompleted(Me, New GetListOfPaidItemsWithoutIssuanceMNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetVoidedFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVoidedFoodInstruments(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String) As String
            ' Sends four values in order: month, year, the report-by enum and the agency id.
            ' XmlSerializer writes the enum by its XML name rather than its numeric value, so
            ' renaming enum members changes the wire text.
            Dim results() As Object = Me.Invoke("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVoidedFoodInstruments(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order here must stay identical to the synchronous call, since both map
            ' positionally onto the same method's parameters.
            Return Me.BeginInvoke("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVoidedFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the voided-instruments reply arrives, then rethrows any failure from
            ' the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVoidedFoodInstrumentsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String)
            ' Keeps the four data arguments in the same order and adds Nothing as userState.
            Me.GetVoidedFoodInstrumentsAsync(SelectedMonth, SelectedYear, ReportBy, AgencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVoidedFoodInstrumentsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String, ByVal userState As Object)
            ' Cached so that repeated voided-instrument requests reuse one delegate.
            If (Me.GetVoidedFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.GetVoidedFoodInstrumentsOperationCompleted = AddressOf Me.OnGetVoidedFoodInstrumentsOperationCompleted
            End If
            ' Each call is queued independently. Completion order is not tied to call order, so
            ' userState is how a handler matches a reply to its request.
            Me.InvokeAsync("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId}, Me.GetVoidedFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for voided-instrument requests made through the Async overloads.
        ''' </summary>
        Private Sub OnGetVoidedFoodInstrumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVoidedFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. The typed args carry the raw results
                ' array, the error, the cancelled flag and the caller's state.
                RaiseEvent GetVoidedFoodInstrumentsCompleted(Me, New GetVoidedFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFITypeReferenceByType", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute>  _
        Public Function GetFITypeReferenceByType(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean) As String
            ' The Boolean IsOrderByType is serialized as the XML text true or false alongside the
            ' month and year, in this order.
            Dim results() As Object = Me.Invoke("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFITypeReferenceByType(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three positional arguments as the blocking form, so that both paths resolve to
            ' the same SOAP operation.
            Return Me.BeginInvoke("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFITypeReferenceByType(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the first element of the reply as a String. Faults from the server throw
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFITypeReferenceByTypeAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean)
            ' Convenience overload with no caller state. A handler cannot correlate its reply when
            ' several of these calls run at once.
            Me.GetFITypeReferenceByTypeAsync(SelectedMonth, SelectedYear, IsOrderByType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFITypeReferenceByTypeAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean, ByVal userState As Object)
            ' The delegate is built only if this is the first Async call of this operation on this
            ' proxy instance.
            If (Me.GetFITypeReferenceByTypeOperationCompleted Is Nothing) Then
                Me.GetFITypeReferenceByTypeOperationCompleted = AddressOf Me.OnGetFITypeReferenceByTypeOperationCompleted
            End If
            ' Passes the cached delegate so that completion is routed through
            ' OnGetFITypeReferenceByTypeOperationCompleted.
            Me.InvokeAsync("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType}, Me.GetFITypeReferenceByTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework callback into the typed GetFITypeReferenceByTypeCompleted event.
        ''' </summary>
        Private Sub OnGetFITypeReferenceByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFITypeReferenceByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion facts are forwarded. Handlers should test Error and
                ' Cancelled before reading the result.
                RaiseEvent GetFITypeReferenceByTypeCompleted(Me, New GetFITypeReferenceByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetCashedExceptionsListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute>  _
        Public Function GetCashedExceptionsListItems(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' Blocking request keyed by month and year, whose reply is a single string.
            Dim results() As Object = Me.Invoke("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCashedExceptionsListItems(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The reply is delivered through callback. The caller must still call the matching End
            ' method to obtain the value or see an error.
            Return Me.BeginInvoke("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCashedExceptionsListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the cashed-exceptions reply and casts index 0 to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCashedExceptionsListItemsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            ' Forwards with Nothing as userState.
            Me.GetCashedExceptionsListItemsAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCashedExceptionsListItemsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            ' Lazily assigns the cached completion delegate for this operation.
            If (Me.GetCashedExceptionsListItemsOperationCompleted Is Nothing) Then
                Me.GetCashedExceptionsListItemsOperationCompleted = AddressOf Me.OnGetCashedExceptionsListItemsOperationCompleted
            End If
            ' The month and year are boxed into the array in the order the service method declares
            ' them.
            Me.InvokeAsync("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear}, Me.GetCashedExceptionsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler that the framework calls with the outcome of an Async cashed-exceptions request.
        ''' </summary>
        Private Sub OnGetCashedExceptionsListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCashedExceptionsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised here, not at call time, and receives the caller's userState
                ' unchanged.
                RaiseEvent GetCashedExceptionsListItemsCompleted(Me, New GetCashedExceptionsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOutStandingSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutStandingSets(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean) As String
            ' Sends the id string, the as-of date and the include flag in that order. The Date is
            ' serialized as an XML dateTime value.
            Dim results() As Object = Me.Invoke("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOutStandingSets(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same positional triple as the blocking call, so that both shapes send identical
            ' requests.
            Return Me.BeginInvoke("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOutStandingSets(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes a Begin call for outstanding sets. Errors raised by the server appear only
            ' at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOutStandingSetsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean)
            ' Delegates with a Nothing userState, so the Completed event cannot distinguish
            ' overlapping calls.
            Me.GetOutStandingSetsAsync(stateWicId, asOfDate, includeVoidStolen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOutStandingSetsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean, ByVal userState As Object)
            ' A single delegate per proxy instance serves every outstanding-sets Async call.
            If (Me.GetOutStandingSetsOperationCompleted Is Nothing) Then
                Me.GetOutStandingSetsOperationCompleted = AddressOf Me.OnGetOutStandingSetsOperationCompleted
            End If
            ' The request is queued with the cached delegate. Completion flows to
            ' OnGetOutStandingSetsOperationCompleted.
            Me.InvokeAsync("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen}, Me.GetOutStandingSetsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of an outstanding-sets Async call.
        ''' </summary>
        Private Sub OnGetOutStandingSetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutStandingSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancellation and state into the typed args and raises the
                ' event for subscribers.
                RaiseEvent GetOutStandingSetsCompleted(Me, New GetOutStandingSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetIsMotherOfMultiples", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute>  _
        Public Function GetIsMotherOfMultiples(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer) As Boolean
            ' Unlike the other operations shown, this one returns a Boolean instead of a String.
            Dim results() As Object = Me.Invoke("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID})
            ' CType converts a Nothing element to False, so a missing value reads as False rather
            ' than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIsMotherOfMultiples(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The order of the three values must match the parameters of GetIsMotherOfMultiples,
            ' because they map by position.
            Return Me.BeginInvoke("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIsMotherOfMultiples(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Boolean conversion as the blocking call. A reply without a value
            ' therefore reads as False, and failures throw here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIsMotherOfMultiplesAsync(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer)
            ' Forwards the three inputs with no caller state.
            Me.GetIsMotherOfMultiplesAsync(stateWicId, WicStatus, PregID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIsMotherOfMultiplesAsync(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once and keeps it for later calls.
            If (Me.GetIsMotherOfMultiplesOperationCompleted Is Nothing) Then
                Me.GetIsMotherOfMultiplesOperationCompleted = AddressOf Me.OnGetIsMotherOfMultiplesOperationCompleted
            End If
            ' Queues the request. The Boolean answer only reaches callers through the Completed
            ' event's args.
            Me.InvokeAsync("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID}, Me.GetIsMotherOfMultiplesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the framework when an Async mother-of-multiples request finishes.
        ''' </summary>
        Private Sub OnGetIsMotherOfMultiplesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIsMotherOfMultiplesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw results array. Reading the Boolean from it is left to the typed
                ' args and their handlers.
                RaiseEvent GetIsMotherOfMultiplesCompleted(Me, New GetIsMotherOfMultiplesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMemberIssuances", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute>  _
        Public Function GetMemberIssuances(ByVal householdId As String) As String
            ' Even a single argument travels in a one-element object array, because Invoke always
            ' maps arguments positionally.
            Dim results() As Object = Me.Invoke("GetMemberIssuances", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberIssuances(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the household issuance lookup without blocking and hands asyncState back on
            ' the IAsyncResult.
            Return Me.BeginInvoke("GetMemberIssuances", New Object() {householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberIssuances(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the lookup finishes if needed, then returns its String result or throws
            ' the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberIssuancesAsync(ByVal householdId As String)
            ' Forwards with Nothing as userState.
            Me.GetMemberIssuancesAsync(householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberIssuancesAsync(ByVal householdId As String, ByVal userState As Object)
            ' Assigns the cached completion delegate on first use only.
            If (Me.GetMemberIssuancesOperationCompleted Is Nothing) Then
                Me.GetMemberIssuancesOperationCompleted = AddressOf Me.OnGetMemberIssuancesOperationCompleted
            End If
            ' Queues the lookup. Its result and any error arrive later through
            ' GetMemberIssuancesCompleted.
            Me.InvokeAsync("GetMemberIssuances", New Object() {householdId}, Me.GetMemberIssuancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that converts the framework's callback into the typed event.
        ''' </summary>
        Private Sub OnGetMemberIssuancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberIssuancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Skipped entirely when no handler is attached, so an error from the call goes
                ' unseen in that case.
                RaiseEvent GetMemberIssuancesCompleted(Me, New GetMemberIssuancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrument(ByVal foodInstrumentSerialNumber As String) As String
            ' Looks up one instrument by its serial number and returns the reply as a String.
            Dim results() As Object = Me.Invoke("GetFoodInstrument", New Object() {foodInstrumentSerialNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrument(ByVal foodInstrumentSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the serial-number lookup. It uses the same operation metadata
            ' through the name string.
            Return Me.BeginInvoke("GetFoodInstrument", New Object() {foodInstrumentSerialNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the serial-number lookup result. Passing an IAsyncResult from another
            ' operation is not valid.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal foodInstrumentSerialNumber As String)
            ' Convenience overload that supplies no caller state.
            Me.GetFoodInstrumentAsync(foodInstrumentSerialNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal foodInstrumentSerialNumber As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused afterwards.
            If (Me.GetFoodInstrumentOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentOperationCompleted = AddressOf Me.OnGetFoodInstrumentOperationCompleted
            End If
            ' Queues the lookup. Completion is routed through
            ' OnGetFoodInstrumentOperationCompleted.
            Me.InvokeAsync("GetFoodInstrument", New Object() {foodInstrumentSerialNumber}, Me.GetFoodInstrumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of an Async serial-number lookup.
        ''' </summary>
        Private Sub OnGetFoodInstrumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the results, error, cancelled flag and caller state
                ' copied from the framework's args.
                RaiseEvent GetFoodInstrumentCompleted(Me, New GetFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentByID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentByID(ByVal foodInstrumentFoodInstrumentID As String) As String
            ' Same shape as the serial-number lookup, but the service receives the single
            ' parameter under its own element name.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentByID(ByVal foodInstrumentFoodInstrumentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the lookup by id. The reply and any failure are collected through the End
            ' method below.
            Return Me.BeginInvoke("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns index 0 of the lookup reply as a String and rethrows any error from the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal foodInstrumentFoodInstrumentID As String)
            ' Forwards to the overload that takes a userState, passing Nothing, so the Completed
            ' event will carry no caller state.
            Me.GetFoodInstrumentByIDAsync(foodInstrumentFoodInstrumentID, Nothing)
        End Sub
        
    End Class
    
End Namespace
