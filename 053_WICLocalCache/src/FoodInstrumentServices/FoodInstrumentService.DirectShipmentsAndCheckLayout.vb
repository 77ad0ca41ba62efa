' Client-side SOAP calls to a food instrument web service, covering direct shipment notices,
' voids, item-detail and check-layout saves, fiscal redemption report data and several lookups.
' Each operation comes in three forms built on the inherited SoapHttpClientProtocol plumbing: a
' blocking call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an
' event-based Async overload pair over InvokeAsync. The Async form lazily stores one
' SendOrPostCallback per operation in a field of the class. That callback wraps the base class's
' InvokeCompletedEventArgs in the operation's own completed-event arguments and raises the
' matching event. Every reply is read as element 0 of an object array and cast to String, except
' the custom-layout query, which is cast to Boolean.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync for the direct-shipped-items search. It runs
        ''' on the synchronization context captured when the call started, so a UI caller receives
        ''' the event on its own thread.
        ''' </summary>
        Private Sub OnSearchDirectShippedItemsOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field of the event. When no handler is attached, it skips
            ' building the event arguments and drops the result.
            If (Not (Me.SearchDirectShippedItemsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs boxed as
                ' Object, so the cast holds for calls started through this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged. A failed or
                ' cancelled call still raises the event, and handlers must check Error and
                ' Cancelled before using the result.
                RaiseEvent SearchDirectShippedItemsCompleted(Me, New SearchDirectShippedItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request element is named after the operation and
        ''' each parameter becomes a child element named after the parameter. Renaming pSerialNumber
        ''' therefore changes the message the server sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDirectShipmentOrderNot"& _ 
            "ifications", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDirectShipmentOrderNotifications(ByVal pSerialNumber As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so the literal must
            ' match the proxy method name exactly. The call blocks until the reply arrives, and
            ' SOAP faults or transport failures surface as exceptions here.
            Dim results() As Object = Me.Invoke("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber})
            ' Element 0 holds the deserialized return value. CType leaves a Nothing reply as
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later go to
        ''' EndGetDirectShipmentOrderNotifications, and callback fires when the reply is ready.
        ''' </summary>
        Public Function BeginGetDirectShipmentOrderNotifications(ByVal pSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the reply if it has not arrived yet. Any fault from the call is thrown here
        ''' rather than at Begin.
        ''' </summary>
        Public Function EndGetDirectShipmentOrderNotifications(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass only the IAsyncResult returned by the matching Begin method, because EndInvoke
            ' reads the stored reply for that operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the event-based call with no user state. Callers that
        ''' need to tell concurrent calls apart should pass their own userState instead.
        ''' </summary>
        Public Overloads Sub GetDirectShipmentOrderNotificationsAsync(ByVal pSerialNumber As String)
            Me.GetDirectShipmentOrderNotificationsAsync(pSerialNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start. The result arrives through
        ''' GetDirectShipmentOrderNotificationsCompleted, and userState is echoed back in the event
        ''' arguments and can be given to CancelAsync.
        ''' </summary>
        Public Overloads Sub GetDirectShipmentOrderNotificationsAsync(ByVal pSerialNumber As String, ByVal userState As Object)
            ' Creates the delegate only once and caches it in the field, so repeated calls reuse
            ' one callback instead of allocating a new one each time.
            If (Me.GetDirectShipmentOrderNotificationsOperationCompleted Is Nothing) Then
                Me.GetDirectShipmentOrderNotificationsOperationCompleted = AddressOf Me.OnGetDirectShipmentOrderNotificationsOperationCompleted
            End If
            ' Returns immediately. The parameter array order must match the method signature
            ' because the base class maps array positions to the operation's parameters.
            Me.InvokeAsync("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber}, Me.GetDirectShipmentOrderNotificationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the notifications call. It turns the generic completion data into
        ''' GetDirectShipmentOrderNotificationsCompletedEventArgs, which callers read for the string
        ''' reply.
        ''' </summary>
        Private Sub OnGetDirectShipmentOrderNotificationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirectShipmentOrderNotificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDirectShipmentOrderNotificationsCompleted(Me, New GetDirectShipmentOrderNotificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations, but the parameter here is an Integer, serialized
        ''' as an XML int element named FoodInstrumentSetId.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFISet", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFISet(ByVal FoodInstrumentSetId As Integer) As String
            ' The Integer is boxed into the argument array. Element 0 of the reply is read back as
            ' the string result.
            Dim results() As Object = Me.Invoke("GetFISet", New Object() {FoodInstrumentSetId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start for GetFISet. asyncState comes back on the IAsyncResult for the
        ''' callback's use.
        ''' </summary>
        Public Function BeginGetFISet(ByVal FoodInstrumentSetId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFISet", New Object() {FoodInstrumentSetId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the GetFISet request begun by BeginGetFISet. Errors raised by the service are
        ''' thrown from this call.
        ''' </summary>
        Public Function EndGetFISet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFISetAsync(ByVal FoodInstrumentSetId As Integer)
            Me.GetFISetAsync(FoodInstrumentSetId, Nothing)
        End Sub
        
        ''' <summary>
        ''' If a handler for GetFISetCompleted is attached when the call finishes, it receives the
        ''' reply. Otherwise the result is discarded without error.
        ''' </summary>
        Public Overloads Sub GetFISetAsync(ByVal FoodInstrumentSetId As Integer, ByVal userState As Object)
            If (Me.GetFISetOperationCompleted Is Nothing) Then
                Me.GetFISetOperationCompleted = AddressOf Me.OnGetFISetOperationCompleted
            End If
            ' Operation name, argument array and cached callback are all tied to GetFISet. Copying
            ' this block for a new operation needs all three changed together.
            Me.InvokeAsync("GetFISet", New Object() {FoodInstrumentSetId}, Me.GetFISetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised only if at least one GetFISetCompleted handler exists at completion time, not at
        ''' start time. A handler attached after the call began still receives it.
        ''' </summary>
        Private Sub OnGetFISetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFISetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFISetCompleted(Me, New GetFISetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike most operations here, this one changes server state. A retry after a timeout
        ''' could submit the same void twice, because nothing in this proxy de-duplicates requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function VoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String) As String
            ' All IDs travel as a single string and voidDate as an XML date-time element. Each of
            ' the three arguments must stay in signature order.
            Dim results() As Object = Me.Invoke("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the void call. State and callback follow the same pattern as the other
        ''' Begin methods.
        ''' </summary>
        Public Function BeginVoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string reply for the void request. The reply content is defined by
        ''' the server, not by this class.
        ''' </summary>
        Public Function EndVoidFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the four-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VoidFoodInstrumentsAsync(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String)
            Me.VoidFoodInstrumentsAsync(foodInstrumentIDs, voidDate, reasonCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based void. The outcome arrives through VoidFoodInstrumentsCompleted, so callers
        ''' must watch the Error flag to learn that the void did not go through.
        ''' </summary>
        Public Overloads Sub VoidFoodInstrumentsAsync(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal userState As Object)
            If (Me.VoidFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentsOperationCompleted = AddressOf Me.OnVoidFoodInstrumentsOperationCompleted
            End If
            ' Sends foodInstrumentIDs, voidDate and reasonCode in that order, matching the wrapped
            ' element order the binding declares.
            Me.InvokeAsync("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode}, Me.VoidFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds VoidFoodInstrumentsCompletedEventArgs from the base completion data when a
        ''' handler is present.
        ''' </summary>
        Private Sub OnVoidFoodInstrumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoidFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidFoodInstrumentsCompleted(Me, New VoidFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The item details go as one string parameter, so any structure inside it is opaque to
        ''' this proxy and is sent as XML-escaped text.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentItemDetai"& _ 
            "ls", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFoodInstrumentItemDetails(ByVal xFoodInstrumentItemDetails As String) As String
            ' Blocking save. The string result is whatever the service returns for the save.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking save. The request body is built when BeginInvoke is called, so later
        ''' changes to the caller's string have no effect.
        ''' </summary>
        Public Function BeginSaveFoodInstrumentItemDetails(ByVal xFoodInstrumentItemDetails As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails}, callback, asyncState)
        End Function
        
        Public Function EndSaveFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal xFoodInstrumentItemDetails As String)
            Me.SaveFoodInstrumentItemDetailsAsync(xFoodInstrumentItemDetails, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based save, completing through SaveFoodInstrumentItemDetailsCompleted.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal xFoodInstrumentItemDetails As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentItemDetailsOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails}, Me.SaveFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the save result for SaveFoodInstrumentItemDetailsCompleted handlers. Cancelled is
        ''' true only when the call was cancelled through CancelAsync with its userState.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentItemDetailsCompleted(Me, New SaveFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Report query over a date range. This proxy applies no check that pStartDate precedes
        ''' pEndDate, so any range handling happens on the server.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentFiscalRedem"& _ 
            "ptionsReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentFiscalRedemptionsReportData(ByVal pStartDate As Date, ByVal pEndDate As Date) As String
            ' Both dates are boxed in start-then-end order. Swapping them here would silently send
            ' a reversed range.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodInstrumentFiscalRedemptionsReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentFiscalRedemptionsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two-date convenience overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetFoodInstrumentFiscalRedemptionsReportDataAsync(pStartDate, pEndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of the detailed report query. Its cached delegate is separate from the
        ''' summary query's delegate, so both can run at once.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            If (Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted = AddressOf Me.OnGetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate}, Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentFiscalRedemptionsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentFiscalRedemptionsReportDataCompleted(Me, New GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Summary counterpart of the detailed report query. It takes the same date pair but uses a
        ''' distinct SOAP action and operation name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentFiscalRedem"& _ 
            "ptionsReportDataSummary", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal pStartDate As Date, ByVal pEndDate As Date) As String
            ' Only the operation name differs from the detailed report call. Mixing up the two
            ' names returns the wrong report shape without any error.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(pStartDate, pEndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the summary query and completes through
        ''' GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompleted.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            If (Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted = AddressOf Me.OnGetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate}, Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompleted(Me, New GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The check layout travels as a string named checkLayoutXml inside the wrapped request
        ''' element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveCheckLayout", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCheckLayout(ByVal checkLayoutXml As String) As String
            ' Blocking save of the layout. The string reply is returned as-is.
            Dim results() As Object = Me.Invoke("SaveCheckLayout", New Object() {checkLayoutXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the layout save. It pairs with EndSaveCheckLayout below.
        ''' </summary>
        Public Function BeginSaveCheckLayout(ByVal checkLayoutXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCheckLayout", New Object() {checkLayoutXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveCheckLayout(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveCheckLayoutAsync(ByVal checkLayoutXml As String)
            Me.SaveCheckLayoutAsync(checkLayoutXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based layout save. The cached SaveCheckLayoutOperationCompleted delegate is
        ''' created on first use.
        ''' </summary>
        Public Overloads Sub SaveCheckLayoutAsync(ByVal checkLayoutXml As String, ByVal userState As Object)
            If (Me.SaveCheckLayoutOperationCompleted Is Nothing) Then
                Me.SaveCheckLayoutOperationCompleted = AddressOf Me.OnSaveCheckLayoutOperationCompleted
            End If
            Me.InvokeAsync("SaveCheckLayout", New Object() {checkLayoutXml}, Me.SaveCheckLayoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCheckLayoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCheckLayoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCheckLayoutCompleted(Me, New SaveCheckLayoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation, so the wrapped request element carries no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DoesStateUseCustomLayout", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DoesStateUseCustomLayout() As Boolean
            ' New Object(-1) {} is a zero-length array (upper bound -1), which tells Invoke there
            ' are no parameters to serialize.
            Dim results() As Object = Me.Invoke("DoesStateUseCustomLayout", New Object(-1) {})
            ' The reply is cast to Boolean. CType turns a Nothing element into False instead of
            ' throwing.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginDoesStateUseCustomLayout(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoesStateUseCustomLayout", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Asynchronous end of the layout query. It uses the same Boolean cast, so a Nothing
        ''' element reads as False here as well.
        ''' </summary>
        Public Function EndDoesStateUseCustomLayout(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DoesStateUseCustomLayoutAsync()
            Me.DoesStateUseCustomLayoutAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based query whose Boolean result arrives through
        ''' DoesStateUseCustomLayoutCompleted.
        ''' </summary>
        Public Overloads Sub DoesStateUseCustomLayoutAsync(ByVal userState As Object)
            If (Me.DoesStateUseCustomLayoutOperationCompleted Is Nothing) Then
                Me.DoesStateUseCustomLayoutOperationCompleted = AddressOf Me.OnDoesStateUseCustomLayoutOperationCompleted
            End If
            ' Passes the same empty argument array used by the blocking and Begin forms.
            Me.InvokeAsync("DoesStateUseCustomLayout", New Object(-1) {}, Me.DoesStateUseCustomLayoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnDoesStateUseCustomLayoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesStateUseCustomLayoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesStateUseCustomLayoutCompleted(Me, New DoesStateUseCustomLayoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another parameterless lookup. Its string reply is returned unparsed for callers to
        ''' interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemMasters", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodItemMasters() As String
            ' Zero arguments, with element 0 cast to String. A Nothing reply stays Nothing.
            Dim results() As Object = Me.Invoke("GetFoodItemMasters", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemMasters(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodItemMasters", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItemMasters(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemMastersAsync()
            Me.GetFoodItemMastersAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based lookup. Concurrent calls can be told apart only by giving each a different
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetFoodItemMastersAsync(ByVal userState As Object)
            If (Me.GetFoodItemMastersOperationCompleted Is Nothing) Then
                Me.GetFoodItemMastersOperationCompleted = AddressOf Me.OnGetFoodItemMastersOperationCompleted
            End If
            Me.InvokeAsync("GetFoodItemMasters", New Object(-1) {}, Me.GetFoodItemMastersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemMastersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodItemMastersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemMastersCompleted(Me, New GetFoodItemMastersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup keyed by a serial number string sent in an element named SerialNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetStaffMemberIDOnFoodInstru"& _ 
            "ment", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetStaffMemberIDOnFoodInstrument(ByVal SerialNo As String) As String
            ' Blocking lookup. The serial number is sent exactly as given, with no trimming or
            ' validation in this proxy.
            Dim results() As Object = Me.Invoke("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the staff lookup. Finish it with EndGetStaffMemberIDOnFoodInstrument using
        ''' the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetStaffMemberIDOnFoodInstrument(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any fault from the lookup. Otherwise it returns element 0 as a string.
        ''' </summary>
        Public Function EndGetStaffMemberIDOnFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based staff lookup by forwarding to the overload that takes a
        ''' userState, passing Nothing.
        ''' </summary>
        Public Overloads Sub GetStaffMemberIDOnFoodInstrumentAsync(ByVal SerialNo As String)
            Me.GetStaffMemberIDOnFoodInstrumentAsync(SerialNo, Nothing)
        End Sub
        
    End Class
    
End Namespace
