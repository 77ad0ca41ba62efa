' Client-side SOAP proxy members that send peer-group pricing, MAR-category, inventory-audit and
' store-type requests to a remote vendor web service, each handing back a single string. Most
' operations come in three forms: a blocking call through Invoke, a Begin/End pair built on
' IAsyncResult, and an event-based Async call whose completion passes through a private handler
' that raises a matching Completed event. All forms pass the operation name as a string. The base
' class uses that name to find the blocking method and its SoapDocumentMethod attribute, so each
' name and the order of each argument array must match that method's signature. The event-based
' path keeps one completion delegate per operation, created on first use and reused after that.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndRecalculatePeerPrice(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call that the matching Begin call started and rethrows any
            ' SOAP fault or transport error that call hit. It returns the response values with the
            ' return value at index 0; only that element is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The base class has already deserialized the result element to a String, so CType
            ' only narrows the Object; a missing result element comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RecalculatePeerPriceAsync(ByVal overridePercent As Integer, ByVal peerGroupCode As String)
            ' With Nothing as user state, the completed event reports UserState as Nothing, so a
            ' handler cannot tell overlapping calls apart; use the three-argument overload when it
            ' must.
            Me.RecalculatePeerPriceAsync(overridePercent, peerGroupCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RecalculatePeerPriceAsync(ByVal overridePercent As Integer, ByVal peerGroupCode As String, ByVal userState As Object)
            ' The completion delegate is built only on the first event-based call and is then kept
            ' on this proxy, so every later call reuses the same delegate.
            If (Me.RecalculatePeerPriceOperationCompleted Is Nothing) Then
                Me.RecalculatePeerPriceOperationCompleted = AddressOf Me.OnRecalculatePeerPriceOperationCompleted
            End If
            ' InvokeAsync returns at once and later calls the delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context current at this
            ' call, so a call made on a UI thread completes on that thread. Arguments go by
            ' position, the percent first and the group code second.
            Me.InvokeAsync("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode}, Me.RecalculatePeerPriceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Single completion handler for every RecalculatePeerPriceAsync call on this proxy; it
        ''' turns the base class's generic completion data into the operation's typed event.
        ''' </summary>
        Private Sub OnRecalculatePeerPriceOperationCompleted(ByVal arg As Object)
            ' RecalculatePeerPriceCompletedEvent is the hidden backing delegate that Visual Basic
            ' generates for the RecalculatePeerPriceCompleted event. When no handler is attached,
            ' the outcome, including any error, is dropped without notice.
            If (Not (Me.RecalculatePeerPriceCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to its callback, so this cast
                ' matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event. The failure travels in Error
                ' and Cancelled instead of being thrown, so handlers should check both before
                ' reading the result.
                RaiseEvent RecalculatePeerPriceCompleted(Me, New RecalculatePeerPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RecalculateAllPeerPrices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecalculateAllPeerPrices() As String
            ' Invoke blocks the calling thread until the reply arrives; faults surface as a
            ' SoapException and network failures as a WebException. New Object(-1) {} has an upper
            ' bound of -1, so it holds zero elements, which matches the operation's empty
            ' parameter list.
            Dim results() As Object = Me.Invoke("RecalculateAllPeerPrices", New Object(-1) {})
            ' Under the Wrapped and Literal settings in the attribute above, the reply's single
            ' result element is returned here as the first array item.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecalculateAllPeerPrices(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns immediately, and the callback, unless it is Nothing, runs when
            ' the reply arrives; asyncState comes back through the result's AsyncState. The
            ' returned IAsyncResult must later go to EndRecalculateAllPeerPrices to get the string
            ' or the exception.
            Return Me.BeginInvoke("RecalculateAllPeerPrices", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRecalculateAllPeerPrices(ByVal asyncResult As System.IAsyncResult) As String
            ' Called before the request has finished, this waits for it. Any exception raised
            ' during the call surfaces here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RecalculateAllPeerPricesAsync()
            ' Forwards Nothing as the user state, which is what the completed event then reports
            ' as UserState.
            Me.RecalculateAllPeerPricesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RecalculateAllPeerPricesAsync(ByVal userState As Object)
            ' The delegate field stays Nothing until the first event-based call of this operation;
            ' after that, the same handler serves all of them.
            If (Me.RecalculateAllPeerPricesOperationCompleted Is Nothing) Then
                Me.RecalculateAllPeerPricesOperationCompleted = AddressOf Me.OnRecalculateAllPeerPricesOperationCompleted
            End If
            ' The base class finds the RecalculateAllPeerPrices method and its attributes through
            ' this name string, so renaming that method without changing the string breaks the
            ' call.
            Me.InvokeAsync("RecalculateAllPeerPrices", New Object(-1) {}, Me.RecalculateAllPeerPricesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished RecalculateAllPeerPricesAsync call and forwards its outcome
        ''' to subscribers.
        ''' </summary>
        Private Sub OnRecalculateAllPeerPricesOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first avoids building event args when nothing is
            ' listening.
            If (Not (Me.RecalculateAllPeerPricesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever object, possibly Nothing, the caller passed to the Async
                ' overload; Results, Error and Cancelled come straight from the base class.
                RaiseEvent RecalculateAllPeerPricesCompleted(Me, New RecalculateAllPeerPricesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddMissingMarValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function AddMissingMarValues(ByVal sdsEBTMARCats As String) As String
            ' The category text is sent as one string element. XmlSerializer escapes markup
            ' characters, so any XML inside it arrives as text, not as nested nodes.
            Dim results() As Object = Me.Invoke("AddMissingMarValues", New Object() {sdsEBTMARCats})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAddMissingMarValues(ByVal sdsEBTMARCats As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array matches the blocking call's array in order and length, because
            ' the base class checks both against the same method signature.
            Return Me.BeginInvoke("AddMissingMarValues", New Object() {sdsEBTMARCats}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddMissingMarValues(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's reply string once the asynchronous request is complete, or
            ' throws the exception the call ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddMissingMarValuesAsync(ByVal sdsEBTMARCats As String)
            ' Convenience overload with no user state; completions from overlapping calls carry
            ' identical UserState values.
            Me.AddMissingMarValuesAsync(sdsEBTMARCats, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddMissingMarValuesAsync(ByVal sdsEBTMARCats As String, ByVal userState As Object)
            ' AddressOf binds the handler to this instance, so completions of this proxy's calls
            ' reach only this proxy's subscribers.
            If (Me.AddMissingMarValuesOperationCompleted Is Nothing) Then
                Me.AddMissingMarValuesOperationCompleted = AddressOf Me.OnAddMissingMarValuesOperationCompleted
            End If
            ' Each call starts its own request, so several can be outstanding at once; each
            ' completion raises AddMissingMarValuesCompleted separately with its own user state.
            Me.InvokeAsync("AddMissingMarValues", New Object() {sdsEBTMARCats}, Me.AddMissingMarValuesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts one finished AddMissingMarValuesAsync call into the typed completion event.
        ''' </summary>
        Private Sub OnAddMissingMarValuesOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the reply and any error are discarded.
            If (Not (Me.AddMissingMarValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw Results array; the category reply is the first
                ' element, as in the blocking form.
                RaiseEvent AddMissingMarValuesCompleted(Me, New AddMissingMarValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMissingIntialMarCategories", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMissingIntialMarCategories() As String
            ' The string must equal this method's name exactly, because Invoke looks the method up
            ' by it to read the SOAP attributes; no arguments are sent.
            Dim results() As Object = Me.Invoke("GetMissingIntialMarCategories", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMissingIntialMarCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with no operation arguments; only the callback and state pass through.
            Return Me.BeginInvoke("GetMissingIntialMarCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMissingIntialMarCategories(ByVal asyncResult As System.IAsyncResult) As String
            ' Pair this only with the IAsyncResult from BeginGetMissingIntialMarCategories; the
            ' result is again read from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMissingIntialMarCategoriesAsync()
            ' Parameterless entry point that forwards Nothing as state.
            Me.GetMissingIntialMarCategoriesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMissingIntialMarCategoriesAsync(ByVal userState As Object)
            ' The first event-based call creates the shared completion delegate; later calls find
            ' it already set.
            If (Me.GetMissingIntialMarCategoriesOperationCompleted Is Nothing) Then
                Me.GetMissingIntialMarCategoriesOperationCompleted = AddressOf Me.OnGetMissingIntialMarCategoriesOperationCompleted
            End If
            ' An empty argument array again, as in the blocking call.
            Me.InvokeAsync("GetMissingIntialMarCategories", New Object(-1) {}, Me.GetMissingIntialMarCategoriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target that InvokeAsync calls for every GetMissingIntialMarCategoriesAsync
        ''' request.
        ''' </summary>
        Private Sub OnGetMissingIntialMarCategoriesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached to
            ' GetMissingIntialMarCategoriesCompleted.
            If (Not (Me.GetMissingIntialMarCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation reach the handler through the args, never as exceptions
                ' from this method.
                RaiseEvent GetMissingIntialMarCategoriesCompleted(Me, New GetMissingIntialMarCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_RedeemedFoods", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String) As String
            ' The dates travel as strings exactly as the caller formats them, and the client
            ' neither parses nor validates them. The order is vendor, first date, last date,
            ' matching the parameter list.
            Dim results() As Object = Me.Invoke("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three strings; any fault the service returns for these
            ' arguments appears only when EndGetInvAudit_RedeemedFoods is called.
            Return Me.BeginInvoke("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAudit_RedeemedFoods(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the audit reply arrives if it has not yet completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_RedeemedFoodsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String)
            ' Forwards the three audit arguments with Nothing as user state.
            Me.GetInvAudit_RedeemedFoodsAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_RedeemedFoodsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal userState As Object)
            ' Lazy, one-time creation of this operation's completion delegate.
            If (Me.GetInvAudit_RedeemedFoodsOperationCompleted Is Nothing) Then
                Me.GetInvAudit_RedeemedFoodsOperationCompleted = AddressOf Me.OnGetInvAudit_RedeemedFoodsOperationCompleted
            End If
            ' Argument order must stay vendor, first date, last date here too, because the array
            ' is matched by position to the blocking method's parameters.
            Me.InvokeAsync("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_RedeemedFoodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the finished redeemed-foods request to GetInvAudit_RedeemedFoodsCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetInvAudit_RedeemedFoodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvAudit_RedeemedFoodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args pair the reply with the caller's state object, so handlers can
                ' match a reply to the request that produced it.
                RaiseEvent GetInvAudit_RedeemedFoodsCompleted(Me, New GetInvAudit_RedeemedFoodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_RedeemedFoodInsts", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String) As String
            ' Takes the same vendor and date-string arguments as GetInvAudit_RedeemedFoods, but is
            ' a separate operation with its own SOAP action, so the service dispatches the two
            ' independently.
            Dim results() As Object = Me.Invoke("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same three strings; the audit string is obtained only through
            ' EndGetInvAudit_RedeemedFoodInsts.
            Return Me.BeginInvoke("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAudit_RedeemedFoodInsts(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, then returns the first response value as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_RedeemedFoodInstsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String)
            ' Convenience overload that supplies Nothing as state.
            Me.GetInvAudit_RedeemedFoodInstsAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_RedeemedFoodInstsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal userState As Object)
            ' The completion delegate for this operation is assigned once and kept for the proxy's
            ' lifetime.
            If (Me.GetInvAudit_RedeemedFoodInstsOperationCompleted Is Nothing) Then
                Me.GetInvAudit_RedeemedFoodInstsOperationCompleted = AddressOf Me.OnGetInvAudit_RedeemedFoodInstsOperationCompleted
            End If
            ' The three strings are sent in the same order as in the blocking call.
            Me.InvokeAsync("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_RedeemedFoodInstsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAudit_RedeemedFoodInstsOperationCompleted(ByVal arg As Object)
            ' When there are no subscribers, the completion is ignored.
            If (Not (Me.GetInvAudit_RedeemedFoodInstsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are passed through unchanged from the base class.
                RaiseEvent GetInvAudit_RedeemedFoodInstsCompleted(Me, New GetInvAudit_RedeemedFoodInstsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_ReceivedFoodsByUPC", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As String
            ' Unlike the two redeemed-food operations, the dates here are Date values, which
            ' XmlSerializer writes as xs:dateTime text including the time of day, rather than as
            ' caller-formatted strings.
            Dim results() As Object = Me.Invoke("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The dates are boxed into the Object array as Date values, so their type survives
            ' until serialization.
            Return Me.BeginInvoke("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAudit_ReceivedFoodsByUPC(ByVal asyncResult As System.IAsyncResult) As String
            ' Gets the reply or rethrows the call's failure; a missing result yields Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ReceivedFoodsByUPCAsync(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date)
            ' Passes the Date values through unchanged, with Nothing as state.
            Me.GetInvAudit_ReceivedFoodsByUPCAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ReceivedFoodsByUPCAsync(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date, ByVal userState As Object)
            ' On the first event-based call, creates the delegate that every later call reuses.
            If (Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted = AddressOf Me.OnGetInvAudit_ReceivedFoodsByUPCOperationCompleted
            End If
            ' The Date arguments are serialized when the request is sent, not when this method
            ' returns.
            Me.InvokeAsync("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAudit_ReceivedFoodsByUPCOperationCompleted(ByVal arg As Object)
            ' VB's backing field for GetInvAudit_ReceivedFoodsByUPCCompleted; Nothing means no
            ' handler is attached.
            If (Not (Me.GetInvAudit_ReceivedFoodsByUPCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class's completion data in this operation's own args type.
                RaiseEvent GetInvAudit_ReceivedFoodsByUPCCompleted(Me, New GetInvAudit_ReceivedFoodsByUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SavePeerGroup(ByVal peerGroupXml As String) As String
            ' The group description is sent as one string argument whose content the caller
            ' produces; the reply string is returned unchanged.
            Dim results() As Object = Me.Invoke("SavePeerGroup", New Object() {peerGroupXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerGroup(ByVal peerGroupXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the same single string, plus callback and state.
            Return Me.BeginInvoke("SavePeerGroup", New Object() {peerGroupXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerGroup(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the save reply once the request is complete, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupAsync(ByVal peerGroupXml As String)
            ' Forwards Nothing as state; handlers then receive Nothing as UserState.
            Me.SavePeerGroupAsync(peerGroupXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupAsync(ByVal peerGroupXml As String, ByVal userState As Object)
            ' Creates the completion delegate only once; later saves reuse it.
            If (Me.SavePeerGroupOperationCompleted Is Nothing) Then
                Me.SavePeerGroupOperationCompleted = AddressOf Me.OnSavePeerGroupOperationCompleted
            End If
            ' Each save is an independent request, and overlapping saves each raise their own
            ' completion.
            Me.InvokeAsync("SavePeerGroup", New Object() {peerGroupXml}, Me.SavePeerGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerGroupOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed save goes unreported.
            If (Not (Me.SavePeerGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The save outcome, including any error, reaches SavePeerGroupCompleted
                ' subscribers through the typed args.
                RaiseEvent SavePeerGroupCompleted(Me, New SavePeerGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupFoodItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePeerGroupFoodItem(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String) As String
            ' isAverage is sent first as an xs:boolean and the item text second; swapping them in
            ' this array would misalign them with the method's parameters.
            Dim results() As Object = Me.Invoke("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerGroupFoodItem(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps the same Boolean-then-string order.
            Return Me.BeginInvoke("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerGroupFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and returns the first response value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupFoodItemAsync(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String)
            ' Passes both arguments through unchanged, with Nothing as state.
            Me.SavePeerGroupFoodItemAsync(isAverage, peerGroupFoodItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupFoodItemAsync(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String, ByVal userState As Object)
            ' The delegate is created once per proxy, on the first event-based save.
            If (Me.SavePeerGroupFoodItemOperationCompleted Is Nothing) Then
                Me.SavePeerGroupFoodItemOperationCompleted = AddressOf Me.OnSavePeerGroupFoodItemOperationCompleted
            End If
            ' Same positional order as the blocking call: flag first, then the item text.
            Me.InvokeAsync("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml}, Me.SavePeerGroupFoodItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerGroupFoodItemOperationCompleted(ByVal arg As Object)
            ' No event args are built unless someone is subscribed.
            If (Not (Me.SavePeerGroupFoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the reply along with any Error or Cancelled flag.
                RaiseEvent SavePeerGroupFoodItemCompleted(Me, New SavePeerGroupFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStoreTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetStoreTypes() As String
            ' Parameterless request; the store-type listing comes back as one string.
            Dim results() As Object = Me.Invoke("GetStoreTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStoreTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with only the callback and state.
            Return Me.BeginInvoke("GetStoreTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStoreTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the listing string, or rethrows what the call failed with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStoreTypesAsync()
            ' Forwards Nothing as state.
            Me.GetStoreTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStoreTypesAsync(ByVal userState As Object)
            ' First-use creation of the shared completion delegate.
            If (Me.GetStoreTypesOperationCompleted Is Nothing) Then
                Me.GetStoreTypesOperationCompleted = AddressOf Me.OnGetStoreTypesOperationCompleted
            End If
            ' An empty argument array, matching the blocking call.
            Me.InvokeAsync("GetStoreTypes", New Object(-1) {}, Me.GetStoreTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStoreTypesOperationCompleted(ByVal arg As Object)
            ' Skipped when nothing handles GetStoreTypesCompleted.
            If (Not (Me.GetStoreTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the listing reply in Results.
                RaiseEvent GetStoreTypesCompleted(Me, New GetStoreTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveStoreType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveStoreType(ByVal storeType As String) As String
            ' storeType is sent as a single string element, and the reply string is passed back as
            ' received.
            Dim results() As Object = Me.Invoke("SaveStoreType", New Object() {storeType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStoreType(ByVal storeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same single argument.
            Return Me.BeginInvoke("SaveStoreType", New Object() {storeType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStoreType(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save has finished, then returns its reply or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStoreTypeAsync(ByVal storeType As String)
            ' Forwards Nothing as state.
            Me.SaveStoreTypeAsync(storeType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStoreTypeAsync(ByVal storeType As String, ByVal userState As Object)
            ' The handler delegate is assigned once and reused for later saves.
            If (Me.SaveStoreTypeOperationCompleted Is Nothing) Then
                Me.SaveStoreTypeOperationCompleted = AddressOf Me.OnSaveStoreTypeOperationCompleted
            End If
            ' The argument array must match the blocking call's single parameter.
            Me.InvokeAsync("SaveStoreType", New Object() {storeType}, Me.SaveStoreTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveStoreTypeOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the save is discarded.
            If (Not (Me.SaveStoreTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data reaches SaveStoreTypeCompleted subscribers in the operation's
                ' own args type.
                RaiseEvent SaveStoreTypeCompleted(Me, New SaveStoreTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
