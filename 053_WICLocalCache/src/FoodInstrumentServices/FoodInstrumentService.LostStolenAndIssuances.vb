' Wraps remote SOAP operations on food instruments as methods of a SoapHttpClientProtocol proxy.
' The operations cover item lookups, marking a serial number lost or stolen, stop-pay file info,
' saving instruments, issuances, reprint data and signatures, and fetching sets. Each operation
' comes in up to three calling styles, and all of them end in the base class: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async
' method through InvokeAsync that later raises a Completed event from a private handler. The
' operation name passed to the base class has to match the name of the decorated blocking method,
' because the base class reads that method's SOAP attributes to build the message. All but
' SaveFoodInstruments cast the first slot of the response array to String.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an InvokeAsync call that named this handler finishes. arg is the
        ''' InvokeCompletedEventArgs built by the base class, carrying the results array, any error,
        ''' the cancel flag and the caller's userState.
        ''' </summary>
        Private Sub OnGetFoodInstrumentItemsOperationCompleted(ByVal arg As Object)
            ' GetFoodInstrumentItemsCompletedEvent is the hidden backing field Visual Basic
            ' creates for the GetFoodInstrumentItemsCompleted event. It is Nothing while no
            ' handler is attached, so the typed args are only built when someone is listening.
            If (Not (Me.GetFoodInstrumentItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded together with Results, so a handler has to
                ' check them before trusting the data.
                RaiseEvent GetFoodInstrumentItemsCompleted(Me, New GetFoodInstrumentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call. The SOAP action, both namespaces, literal use and the wrapped style in
        ''' this attribute fix how the request element is named and how foodInstrumentId and isEbt
        ''' appear as its children. The compression extension attribute sits on this method, and the
        ''' Begin and Async variants reach it too, because they pass the same operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItemsWithLi"& _ 
            "nkedItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentItemsWithLinkedItems(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean) As String
            ' The base class pairs array entries by position with this method's parameter list, so
            ' their order must match. A service fault surfaces here as a SoapException, and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt})
            ' Slot 0 holds the return value. CType gives Nothing when the service sent no value
            ' and throws InvalidCastException if the slot holds another type.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. callback runs when the
        ''' response arrives, and asyncState is carried on the returned IAsyncResult for the
        ''' callback to read.
        ''' </summary>
        Public Function BeginGetFoodInstrumentItemsWithLinkedItems(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult from BeginGetFoodInstrumentItemsWithLinkedItems. EndInvoke
        ''' waits if the call is still running and rethrows any error the exchange raised, so
        ''' failures appear here and not in Begin.
        ''' </summary>
        Public Function EndGetFoodInstrumentItemsWithLinkedItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that passes Nothing as userState, which leaves the call without a key that
        ''' CancelAsync could use to cancel it.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentItemsWithLinkedItemsAsync(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean)
            Me.GetFoodInstrumentItemsWithLinkedItemsAsync(foodInstrumentId, isEbt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant. The completion delegate is created on first use, stored in
        ''' GetFoodInstrumentItemsWithLinkedItemsOperationCompleted and reused by every later call
        ''' on this proxy instance.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentItemsWithLinkedItemsAsync(ByVal foodInstrumentId As Integer, ByVal isEbt As Boolean, ByVal userState As Object)
            If (Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemsWithLinkedItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. On completion, the stored delegate runs through the
            ' synchronization context captured at this call, so a UI caller receives its event on
            ' its own thread.
            Me.InvokeAsync("GetFoodInstrumentItemsWithLinkedItems", New Object() {foodInstrumentId, isEbt}, Me.GetFoodInstrumentItemsWithLinkedItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentItemsWithLinkedItemsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished call's results are dropped. A handler
            ' attached after the call began still receives them, as long as it is attached before
            ' completion.
            If (Not (Me.GetFoodInstrumentItemsWithLinkedItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState comes back unchanged, so a handler can match this event to the call
                ' that started it.
                RaiseEvent GetFoodInstrumentItemsWithLinkedItemsCompleted(Me, New GetFoodInstrumentItemsWithLinkedItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches details for one item of a food instrument. The two integers become separate
        ''' child elements, in the order of the parameter list below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItemDeta"& _ 
            "ilsByDistributionItemId", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentItemDetailsByDistributionItemId(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer) As String
            ' If this operation name drifted from the method's own name, Invoke could not find the
            ' method's SOAP metadata and would throw before any request is sent.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the pair. Unlike the Async variant's event, the callback is not routed
        ''' through a synchronization context, so UI code must marshal its own results.
        ''' </summary>
        Public Function BeginGetFoodInstrumentItemDetailsByDistributionItemId(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string the blocking call would. Any error from the exchange is thrown
        ''' from this call.
        ''' </summary>
        Public Function EndGetFoodInstrumentItemDetailsByDistributionItemId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no userState. Every call made through it shares the same
        ''' Nothing state in the Completed event.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentItemDetailsByDistributionItemIdAsync(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer)
            Me.GetFoodInstrumentItemDetailsByDistributionItemIdAsync(foodInstrumentId, distributionItemId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Nothing check keeps a single delegate instance per proxy for this operation instead
        ''' of allocating one per call.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentItemDetailsByDistributionItemIdAsync(ByVal foodInstrumentId As Integer, ByVal distributionItemId As Integer, ByVal userState As Object)
            If (Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted
            End If
            ' The argument array is built fresh for each call, so nothing is shared between
            ' overlapping requests on the same proxy.
            Me.InvokeAsync("GetFoodInstrumentItemDetailsByDistributionItemId", New Object() {foodInstrumentId, distributionItemId}, Me.GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted(ByVal arg As Object)
            ' Raising only when the backing field is set avoids constructing
            ' GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventArgs when nobody would
            ' receive it.
            If (Not (Me.GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentItemDetailsByDistributionItemIdCompleted(Me, New GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Marks the food instrument with the given serial number as lost. dt is written as an XML
        ''' date-time, so its Kind (local, UTC or unspecified) affects the offset that appears in
        ''' the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/MarkFoodInstrumentLost", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function MarkFoodInstrumentLost(ByVal SerialNumber As String, ByVal dt As Date) As String
            ' The string returned by the service is passed back as is. This proxy does not inspect
            ' it for success or failure.
            Dim results() As Object = Me.Invoke("MarkFoodInstrumentLost", New Object() {SerialNumber, dt})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the lost marking. Its outcome can only be learned by calling
        ''' EndMarkFoodInstrumentLost with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginMarkFoodInstrumentLost(ByVal SerialNumber As String, ByVal dt As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MarkFoodInstrumentLost", New Object() {SerialNumber, dt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the lost marking, then casts slot 0 the same way as the blocking
        ''' call.
        ''' </summary>
        Public Function EndMarkFoodInstrumentLost(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState, forwarding Nothing to the full version below.
        ''' </summary>
        Public Overloads Sub MarkFoodInstrumentLostAsync(ByVal SerialNumber As String, ByVal dt As Date)
            Me.MarkFoodInstrumentLostAsync(SerialNumber, dt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and caches the completion delegate, then queues the call. The serial
        ''' number and date are copied into the array at this point.
        ''' </summary>
        Public Overloads Sub MarkFoodInstrumentLostAsync(ByVal SerialNumber As String, ByVal dt As Date, ByVal userState As Object)
            If (Me.MarkFoodInstrumentLostOperationCompleted Is Nothing) Then
                Me.MarkFoodInstrumentLostOperationCompleted = AddressOf Me.OnMarkFoodInstrumentLostOperationCompleted
            End If
            Me.InvokeAsync("MarkFoodInstrumentLost", New Object() {SerialNumber, dt}, Me.MarkFoodInstrumentLostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion args into MarkFoodInstrumentLostCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnMarkFoodInstrumentLostOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkFoodInstrumentLostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkFoodInstrumentLostCompleted(Me, New MarkFoodInstrumentLostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors the lost marking in arguments and shape, and only the operation name and SOAP
        ''' action differ, so the two must not be crossed when editing. The order of the two
        ''' attributes on this method has no effect.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/MarkFoodInstrumentStolen", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarkFoodInstrumentStolen(ByVal SerialNumber As String, ByVal dt As Date) As String
            ' Same positional rule as elsewhere: SerialNumber comes first and dt second, matching
            ' the parameters.
            Dim results() As Object = Me.Invoke("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the stolen marking, taking the same serial number and date as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginMarkFoodInstrumentStolen(ByVal SerialNumber As String, ByVal dt As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginMarkFoodInstrumentStolen.
        ''' </summary>
        Public Function EndMarkFoodInstrumentStolen(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MarkFoodInstrumentStolenAsync(ByVal SerialNumber As String, ByVal dt As Date)
            Me.MarkFoodInstrumentStolenAsync(SerialNumber, dt, Nothing)
        End Sub
        
        ''' <summary>
        ''' First use stores OnMarkFoodInstrumentStolenOperationCompleted in the delegate field, and
        ''' later calls reuse it.
        ''' </summary>
        Public Overloads Sub MarkFoodInstrumentStolenAsync(ByVal SerialNumber As String, ByVal dt As Date, ByVal userState As Object)
            If (Me.MarkFoodInstrumentStolenOperationCompleted Is Nothing) Then
                Me.MarkFoodInstrumentStolenOperationCompleted = AddressOf Me.OnMarkFoodInstrumentStolenOperationCompleted
            End If
            Me.InvokeAsync("MarkFoodInstrumentStolen", New Object() {SerialNumber, dt}, Me.MarkFoodInstrumentStolenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Checks the hidden backing field of MarkFoodInstrumentStolenCompleted before building its
        ''' args.
        ''' </summary>
        Private Sub OnMarkFoodInstrumentStolenOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkFoodInstrumentStolenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkFoodInstrumentStolenCompleted(Me, New MarkFoodInstrumentStolenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the wrapped request element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetStopPayFileInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStopPayFileInfo() As String
            ' New Object(-1) {} is an empty array: upper bound -1 gives zero elements, matching
            ' the empty parameter list.
            Dim results() As Object = Me.Invoke("GetStopPayFileInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStopPayFileInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async start with the same empty argument array. Only the callback and asyncState
            ' distinguish one call from another.
            Return Me.BeginInvoke("GetStopPayFileInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts slot 0 to String the same way as the blocking call, after rethrowing any fault.
        ''' </summary>
        Public Function EndGetStopPayFileInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState. With no operation arguments, this call carries no
        ''' identifying data into its Completed event.
        ''' </summary>
        Public Overloads Sub GetStopPayFileInfoAsync()
            Me.GetStopPayFileInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching as the other Async methods, applied to
        ''' GetStopPayFileInfoOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetStopPayFileInfoAsync(ByVal userState As Object)
            If (Me.GetStopPayFileInfoOperationCompleted Is Nothing) Then
                Me.GetStopPayFileInfoOperationCompleted = AddressOf Me.OnGetStopPayFileInfoOperationCompleted
            End If
            ' Queues the parameterless request. The result arrives later through
            ' OnGetStopPayFileInfoOperationCompleted.
            Me.InvokeAsync("GetStopPayFileInfo", New Object(-1) {}, Me.GetStopPayFileInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetStopPayFileInfoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetStopPayFileInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStopPayFileInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStopPayFileInfoCompleted(Me, New GetStopPayFileInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, the result is returned as Object without a cast. Callers
        ''' receive whatever the serializer produced for the response value and must convert it
        ''' themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodInstruments(ByVal foodInstruments As String) As Object
            ' foodInstruments is one string holding everything to save. Its format is defined by
            ' the service and is not checked here.
            Dim results() As Object = Me.Invoke("SaveFoodInstruments", New Object() {foodInstruments})
            ' Without a CType, a non-string result passes through instead of raising
            ' InvalidCastException.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begin half for saving instruments. The string is placed in the array unchanged.
        ''' </summary>
        Public Function BeginSaveFoodInstruments(ByVal foodInstruments As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstruments", New Object() {foodInstruments}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Also returns Object uncast, so the blocking and Begin/End paths give callers the same
        ''' shape.
        ''' </summary>
        Public Function EndSaveFoodInstruments(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub SaveFoodInstrumentsAsync(ByVal foodInstruments As String)
            Me.SaveFoodInstrumentsAsync(foodInstruments, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnSaveFoodInstrumentsOperationCompleted on first use, then queues the save.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentsAsync(ByVal foodInstruments As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentsOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstruments", New Object() {foodInstruments}, Me.SaveFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the untyped results to SaveFoodInstrumentsCompletedEventArgs, which determines
        ''' how they are read.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentsCompleted(Me, New SaveFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves issuances. IsTempEBTSave travels as an XML boolean next to the serialized
        ''' issuances string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentIssuance"& _ 
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodInstrumentIssuances(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean) As String
            ' The issuances string comes first and the flag second. Swapping them in the array
            ' would fail type checks when the request is serialized.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the issuance save, taking the same two values in the same order.
        ''' </summary>
        Public Function BeginSaveFoodInstrumentIssuances(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string for the save, or Nothing if it sent none.
        ''' </summary>
        Public Function EndSaveFoodInstrumentIssuances(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the flag and issuances are all that identify the call.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentIssuancesAsync(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean)
            Me.SaveFoodInstrumentIssuancesAsync(FoodInstrumentIssuances, IsTempEBTSave, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached SaveFoodInstrumentIssuancesOperationCompleted delegate after the first
        ''' call.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentIssuancesAsync(ByVal FoodInstrumentIssuances As String, ByVal IsTempEBTSave As Boolean, ByVal userState As Object)
            If (Me.SaveFoodInstrumentIssuancesOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentIssuancesOperationCompleted = AddressOf Me.OnSaveFoodInstrumentIssuancesOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstrumentIssuances", New Object() {FoodInstrumentIssuances, IsTempEBTSave}, Me.SaveFoodInstrumentIssuancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveFoodInstrumentIssuancesCompleted only when it has a handler.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentIssuancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentIssuancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentIssuancesCompleted(Me, New SaveFoodInstrumentIssuancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four values, including a BenefitsRePrintReasonEnum. The serializer writes an enum
        ''' as its member name, so renaming a member on only one side breaks the exchange.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveReprintData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveReprintData(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean) As String
            ' The order is selectedFISets, reprintFoodInstruments, the reason, then replaceSet.
            ' Reordering the array without the parameters would assign values to the wrong
            ' elements.
            Dim results() As Object = Me.Invoke("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the reprint save. The enum value is boxed into the array just as in the
        ''' blocking call.
        ''' </summary>
        Public Function BeginSaveReprintData(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the reprint save and casts slot 0 to String.
        ''' </summary>
        Public Function EndSaveReprintData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all four reprint values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveReprintDataAsync(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean)
            Me.SaveReprintDataAsync(selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores OnSaveReprintDataOperationCompleted once and then queues the request.
        ''' </summary>
        Public Overloads Sub SaveReprintDataAsync(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean, ByVal userState As Object)
            If (Me.SaveReprintDataOperationCompleted Is Nothing) Then
                Me.SaveReprintDataOperationCompleted = AddressOf Me.OnSaveReprintDataOperationCompleted
            End If
            Me.InvokeAsync("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet}, Me.SaveReprintDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds SaveReprintDataCompletedEventArgs only when SaveReprintDataCompleted has
        ''' subscribers.
        ''' </summary>
        Private Sub OnSaveReprintDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveReprintDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReprintDataCompleted(Me, New SaveReprintDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Stores a signature string against a food instrument set id. The attribute order differs
        ''' from most methods here but has no effect.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentSignatur"& _ 
            "e", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Integer, ByVal signature As String) As String
            ' foodInstrumentSetId comes first and signature second, matching the parameters.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for saving a signature.
        ''' </summary>
        Public Function BeginSaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Integer, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the signature save, then returns slot 0 as a String.
        ''' </summary>
        Public Function EndSaveFoodInstrumentSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState for the signature save.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentSignatureAsync(ByVal foodInstrumentSetId As Integer, ByVal signature As String)
            Me.SaveFoodInstrumentSignatureAsync(foodInstrumentSetId, signature, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches OnSaveFoodInstrumentSignatureOperationCompleted and then queues the
        ''' request.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentSignatureAsync(ByVal foodInstrumentSetId As Integer, ByVal signature As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentSignatureOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentSignatureOperationCompleted = AddressOf Me.OnSaveFoodInstrumentSignatureOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature}, Me.SaveFoodInstrumentSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveFoodInstrumentSignatureCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentSignatureCompleted(Me, New SaveFoodInstrumentSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a string describing the sets wanted and returns the sets as a string. Only a
        ''' blocking call is defined for this operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentSets(ByVal foodInstrumentSets As String) As String
            ' A service fault arrives here as a SoapException and a transport failure as a
            ' WebException, and both propagate straight to the caller.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentSets", New Object() {foodInstrumentSets})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
