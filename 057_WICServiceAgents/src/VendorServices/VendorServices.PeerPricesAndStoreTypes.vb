' Client proxy calls that send vendor-service SOAP operations to the remote VendorServices web
' service and hand back the string each reply carries: peer price recalculation, MAR values and
' categories, inventory-audit queries, and peer group and store type saves. For most operations
' there are three ways in: a blocking call through Invoke, a Begin/End pair built on IAsyncResult,
' and Async overloads that run the call in the background and report through a Completed event. On
' the Async path, a completion delegate is created the first time it is needed, kept in a
' per-operation field, and passed to InvokeAsync. When the call finishes, that delegate wraps the
' framework's InvokeCompletedEventArgs in an operation-specific args object and raises the event.
' The only state shared between calls on one proxy instance is these delegate fields and the
' attached event handlers.
Option Explicit On 
Option Infer Off

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Web
Imports WIC.DataSynchronizationMIMETO
Imports WIC.Common

Namespace VendorServices
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completes a call started by the matching Begin method. EndInvoke waits if the reply has
        ''' not arrived yet, rethrows any SOAP fault or transport error from the call, and returns
        ''' the reply values in an array whose element 0 is the web method's return value.
        ''' </summary>
        Public Function EndRecalculatePeerPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call with no user state, so the RecalculatePeerPriceCompleted event reports
        ''' Nothing as its UserState.
        ''' </summary>
        Public Overloads Sub RecalculatePeerPriceAsync(ByVal overridePercent As Integer, ByVal peerGroupCode As String)
            Me.RecalculatePeerPriceAsync(overridePercent, peerGroupCode, Nothing)
        End Sub

        Public Overloads Sub RecalculatePeerPriceAsync(ByVal overridePercent As Integer, ByVal peerGroupCode As String, ByVal userState As Object)
            ' The delegate is built on the first call and kept in a field, so every later call
            ' reuses the same instance instead of allocating a new one.
            If (Me.RecalculatePeerPriceOperationCompleted Is Nothing) Then
                Me.RecalculatePeerPriceOperationCompleted = AddressOf Me.OnRecalculatePeerPriceOperationCompleted
            End If
            ' Arguments must stay in the web method's parameter order. With overridePercent 10 and
            ' peerGroupCode "A", the request carries two child elements under the wrapped element,
            ' the first written as an xs:int. InvokeAsync returns at once and calls the delegate
            ' when the reply or an error arrives.
            Me.InvokeAsync("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode}, Me.RecalculatePeerPriceOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The call is routed through the synchronization context captured when InvokeAsync
        ''' started. In a UI application, handlers therefore run on the thread that began the call.
        ''' </summary>
        Private Sub OnRecalculatePeerPriceOperationCompleted(ByVal arg As Object)
            ' Reading the event's hidden backing field skips building the args object when no
            ' handler is attached. The reply is then simply discarded.
            If (Not (Me.RecalculatePeerPriceCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast holds
                ' for calls started through the overloads above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. Handlers should
                ' test Error and Cancelled before reading the result value.
                RaiseEvent RecalculatePeerPriceCompleted(Me, New RecalculatePeerPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first attribute argument is the SOAPAction header sent with the request. Literal use
        ''' with Wrapped style places the parameters as child elements of one element named after
        ''' the operation in the request namespace, and the reply is read from the response
        ''' namespace. These values must match the server's binding, or the call fails with a fault
        ''' or a deserialization error.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RecalculateAllPeerPrices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecalculateAllPeerPrices() As String
            ' The name passed to Invoke must equal the name of this attributed method, because the
            ' protocol finds the method's SOAP metadata by that name. New Object(-1) {} is an
            ' array with upper bound -1, which means zero elements, because this operation takes
            ' no parameters.
            Dim results() As Object = Me.Invoke("RecalculateAllPeerPrices", New Object(-1) {})
            ' Invoke puts the return value first, followed by any out values. CType leaves a
            ' Nothing element as Nothing, so an empty result reaches the caller as Nothing instead
            ' of throwing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call without blocking. The callback is not marshalled back to the caller's
        ''' thread. asyncState comes back as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginRecalculateAllPeerPrices(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecalculateAllPeerPrices", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginRecalculateAllPeerPrices. A failure
        ''' during the call surfaces here, not in the Begin method.
        ''' </summary>
        Public Function EndRecalculateAllPeerPrices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as user state. Use the other overload to tell several outstanding calls
        ''' apart in one handler.
        ''' </summary>
        Public Overloads Sub RecalculateAllPeerPricesAsync()
            Me.RecalculateAllPeerPricesAsync(Nothing)
        End Sub

        ''' <summary>
        ''' This path reports through the RecalculateAllPeerPricesCompleted event and needs no End
        ''' call. userState is also the token that CancelAsync takes to cancel this particular call.
        ''' </summary>
        Public Overloads Sub RecalculateAllPeerPricesAsync(ByVal userState As Object)
            If (Me.RecalculateAllPeerPricesOperationCompleted Is Nothing) Then
                Me.RecalculateAllPeerPricesOperationCompleted = AddressOf Me.OnRecalculateAllPeerPricesOperationCompleted
            End If
            ' The same empty argument array as the blocking call is sent, so all of this
            ' operation's paths produce an identical request.
            Me.InvokeAsync("RecalculateAllPeerPrices", New Object(-1) {}, Me.RecalculateAllPeerPricesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the framework's completion data into
        ''' RecalculateAllPeerPricesCompletedEventArgs. That object is the only place where handlers
        ''' on this path receive the string reply.
        ''' </summary>
        Private Sub OnRecalculateAllPeerPricesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecalculateAllPeerPricesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecalculateAllPeerPricesCompleted(Me, New RecalculateAllPeerPricesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SOAPAction differs from the other operations only in its final segment. Both
        ''' namespaces are shared by every operation in this class.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddMissingMarValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AddMissingMarValues(ByVal sdsEBTMARCats As String) As String
            ' sdsEBTMARCats is sent as a single string. XmlSerializer escapes any markup
            ' characters inside it, so an XML payload in the string arrives at the server as text,
            ' not as nested elements.
            Dim results() As Object = Me.Invoke("AddMissingMarValues", New Object() {sdsEBTMARCats})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The same single-element argument array as the blocking call. The callback and asyncState
        ''' are not sent to the server; they stay local to the IAsyncResult.
        ''' </summary>
        Public Function BeginAddMissingMarValues(ByVal sdsEBTMARCats As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddMissingMarValues", New Object() {sdsEBTMARCats}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Like the other End methods, this waits on the given IAsyncResult. Calling it before the
        ''' reply arrives blocks the calling thread.
        ''' </summary>
        Public Function EndAddMissingMarValues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call with no user state, so the handler sees Nothing as UserState.
        ''' </summary>
        Public Overloads Sub AddMissingMarValuesAsync(ByVal sdsEBTMARCats As String)
            Me.AddMissingMarValuesAsync(sdsEBTMARCats, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate only if the field is still Nothing. After that, each
        ''' call to this overload shares it.
        ''' </summary>
        Public Overloads Sub AddMissingMarValuesAsync(ByVal sdsEBTMARCats As String, ByVal userState As Object)
            If (Me.AddMissingMarValuesOperationCompleted Is Nothing) Then
                Me.AddMissingMarValuesOperationCompleted = AddressOf Me.OnAddMissingMarValuesOperationCompleted
            End If
            ' The call runs in the background. An exception during the call does not escape from
            ' this method; it arrives as the Error property of the completed event's args.
            Me.InvokeAsync("AddMissingMarValues", New Object() {sdsEBTMARCats}, Me.AddMissingMarValuesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Does nothing when no AddMissingMarValuesCompleted handler is attached, so a handler
        ''' added after the reply has arrived never sees that reply.
        ''' </summary>
        Private Sub OnAddMissingMarValuesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddMissingMarValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddMissingMarValuesCompleted(Me, New AddMissingMarValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The operation name is spelled GetMissingIntialMarCategories in the SOAPAction, the
        ''' Invoke string and the method name. All three must keep that exact spelling to match the
        ''' server's operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMissingIntialMarCategories", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMissingIntialMarCategories() As String
            ' No parameters are sent, so the request body is just the empty wrapped element for
            ' the operation.
            Dim results() As Object = Me.Invoke("GetMissingIntialMarCategories", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Returns the IAsyncResult that must later be passed to EndGetMissingIntialMarCategories
        ''' to collect the string and any error.
        ''' </summary>
        Public Function BeginGetMissingIntialMarCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMissingIntialMarCategories", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes element 0 of the reply array as the string result.
        ''' </summary>
        Public Function EndGetMissingIntialMarCategories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as user state to the full overload.
        ''' </summary>
        Public Overloads Sub GetMissingIntialMarCategoriesAsync()
            Me.GetMissingIntialMarCategoriesAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Reports through the GetMissingIntialMarCategoriesCompleted event instead of returning a
        ''' value.
        ''' </summary>
        Public Overloads Sub GetMissingIntialMarCategoriesAsync(ByVal userState As Object)
            If (Me.GetMissingIntialMarCategoriesOperationCompleted Is Nothing) Then
                Me.GetMissingIntialMarCategoriesOperationCompleted = AddressOf Me.OnGetMissingIntialMarCategoriesOperationCompleted
            End If
            Me.InvokeAsync("GetMissingIntialMarCategories", New Object(-1) {}, Me.GetMissingIntialMarCategoriesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the completion data in GetMissingIntialMarCategoriesCompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnGetMissingIntialMarCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMissingIntialMarCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMissingIntialMarCategoriesCompleted(Me, New GetMissingIntialMarCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' FirstDate and LastDate are Strings here, so no date format is checked on this side and
        ''' whatever text the caller passes is sent as is. Compare GetInvAudit_ReceivedFoodsByUPC,
        ''' which sends typed Date values.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_RedeemedFoods", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String) As String
            ' The order VendorId, FirstDate, LastDate must match the web method's parameter order,
            ' because the wrapped request writes the elements in array order.
            Dim results() As Object = Me.Invoke("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The same three values as the blocking call, followed by the local callback and state.
        ''' </summary>
        Public Function BeginGetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows here any error raised while the call ran in the background.
        ''' </summary>
        Public Function EndGetInvAudit_RedeemedFoods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Supplies Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInvAudit_RedeemedFoodsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String)
            Me.GetInvAudit_RedeemedFoodsAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub

        ''' <summary>
        ''' Shares the lazily created delegate field with every later call to this overload.
        ''' </summary>
        Public Overloads Sub GetInvAudit_RedeemedFoodsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal userState As Object)
            If (Me.GetInvAudit_RedeemedFoodsOperationCompleted Is Nothing) Then
                Me.GetInvAudit_RedeemedFoodsOperationCompleted = AddressOf Me.OnGetInvAudit_RedeemedFoodsOperationCompleted
            End If
            Me.InvokeAsync("GetInvAudit_RedeemedFoods", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_RedeemedFoodsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetInvAudit_RedeemedFoodsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetInvAudit_RedeemedFoodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvAudit_RedeemedFoodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAudit_RedeemedFoodsCompleted(Me, New GetInvAudit_RedeemedFoodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same parameter list and string date handling as GetInvAudit_RedeemedFoods,
        ''' but a different SOAPAction and operation name, so the server treats it as a separate
        ''' operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_RedeemedFoodInsts", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String) As String
            ' Swapping FirstDate and LastDate here would send the range reversed without any error
            ' on this side, because both are plain strings.
            Dim results() As Object = Me.Invoke("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call in the background and returns the IAsyncResult needed by the End method.
        ''' </summary>
        Public Function BeginGetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string result of the call started by the Begin method.
        ''' </summary>
        Public Function EndGetInvAudit_RedeemedFoodInsts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the call with no user state.
        ''' </summary>
        Public Overloads Sub GetInvAudit_RedeemedFoodInstsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String)
            Me.GetInvAudit_RedeemedFoodInstsAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub

        ''' <summary>
        ''' Reports through GetInvAudit_RedeemedFoodInstsCompleted once the reply arrives.
        ''' </summary>
        Public Overloads Sub GetInvAudit_RedeemedFoodInstsAsync(ByVal VendorId As String, ByVal FirstDate As String, ByVal LastDate As String, ByVal userState As Object)
            If (Me.GetInvAudit_RedeemedFoodInstsOperationCompleted Is Nothing) Then
                Me.GetInvAudit_RedeemedFoodInstsOperationCompleted = AddressOf Me.OnGetInvAudit_RedeemedFoodInstsOperationCompleted
            End If
            Me.InvokeAsync("GetInvAudit_RedeemedFoodInsts", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_RedeemedFoodInstsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds GetInvAudit_RedeemedFoodInstsCompletedEventArgs from the framework's completion
        ''' data.
        ''' </summary>
        Private Sub OnGetInvAudit_RedeemedFoodInstsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvAudit_RedeemedFoodInstsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAudit_RedeemedFoodInstsCompleted(Me, New GetInvAudit_RedeemedFoodInstsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The dates here are Date values that XmlSerializer writes as xs:dateTime, so the time of
        ''' day and the value's Kind are sent too. A Local value carries the machine's UTC offset, a
        ''' Utc value ends in Z, and an Unspecified value has no offset.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_ReceivedFoodsByUPC", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As String
            ' The Date values are boxed into the Object array. A Date can never be Nothing, so a
            ' date the caller never set is sent as DateTime.MinValue.
            Dim results() As Object = Me.Invoke("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same typed dates as the blocking call. The boxed copies are taken when this method runs,
        ''' so changing the caller's variables afterwards does not alter the request.
        ''' </summary>
        Public Function BeginGetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any error from the call and returns the string reply.
        ''' </summary>
        Public Function EndGetInvAudit_ReceivedFoodsByUPC(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInvAudit_ReceivedFoodsByUPCAsync(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date)
            Me.GetInvAudit_ReceivedFoodsByUPCAsync(VendorId, FirstDate, LastDate, Nothing)
        End Sub

        ''' <summary>
        ''' Reports through GetInvAudit_ReceivedFoodsByUPCCompleted.
        ''' </summary>
        Public Overloads Sub GetInvAudit_ReceivedFoodsByUPCAsync(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date, ByVal userState As Object)
            If (Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted = AddressOf Me.OnGetInvAudit_ReceivedFoodsByUPCOperationCompleted
            End If
            Me.InvokeAsync("GetInvAudit_ReceivedFoodsByUPC", New Object() {VendorId, FirstDate, LastDate}, Me.GetInvAudit_ReceivedFoodsByUPCOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the event only when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetInvAudit_ReceivedFoodsByUPCOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvAudit_ReceivedFoodsByUPCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAudit_ReceivedFoodsByUPCCompleted(Me, New GetInvAudit_ReceivedFoodsByUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' peerGroupXml is sent as one string element, with its markup escaped by the serializer.
        ''' The XML inside it is not checked or parsed on the client.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SavePeerGroup(ByVal peerGroupXml As String) As String
            ' The single argument is the whole peer group document as a string.
            Dim results() As Object = Me.Invoke("SavePeerGroup", New Object() {peerGroupXml})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the save in the background. The save has not finished until the End method
        ''' returns without throwing.
        ''' </summary>
        Public Function BeginSavePeerGroup(ByVal peerGroupXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavePeerGroup", New Object() {peerGroupXml}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the server's string reply for the save, or rethrows the error from the call.
        ''' </summary>
        Public Function EndSavePeerGroup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the save with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SavePeerGroupAsync(ByVal peerGroupXml As String)
            Me.SavePeerGroupAsync(peerGroupXml, Nothing)
        End Sub

        ''' <summary>
        ''' The outcome arrives through SavePeerGroupCompleted; a failure appears in that event's
        ''' Error property.
        ''' </summary>
        Public Overloads Sub SavePeerGroupAsync(ByVal peerGroupXml As String, ByVal userState As Object)
            If (Me.SavePeerGroupOperationCompleted Is Nothing) Then
                Me.SavePeerGroupOperationCompleted = AddressOf Me.OnSavePeerGroupOperationCompleted
            End If
            Me.InvokeAsync("SavePeerGroup", New Object() {peerGroupXml}, Me.SavePeerGroupOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds SavePeerGroupCompletedEventArgs and raises the event when a handler is attached.
        ''' </summary>
        Private Sub OnSavePeerGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePeerGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePeerGroupCompleted(Me, New SavePeerGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a Boolean flag followed by a food item XML string. The flag is serialized as the
        ''' text true or false.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupFoodItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SavePeerGroupFoodItem(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String) As String
            ' isAverage must come before peerGroupFoodItemXml to match the web method's parameter
            ' order.
            Dim results() As Object = Me.Invoke("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The same two-value argument array as the blocking call.
        ''' </summary>
        Public Function BeginSavePeerGroupFoodItem(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string reply of the food item save.
        ''' </summary>
        Public Function EndSavePeerGroupFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub SavePeerGroupFoodItemAsync(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String)
            Me.SavePeerGroupFoodItemAsync(isAverage, peerGroupFoodItemXml, Nothing)
        End Sub

        ''' <summary>
        ''' The lazily created delegate is reused by later saves made through this overload.
        ''' </summary>
        Public Overloads Sub SavePeerGroupFoodItemAsync(ByVal isAverage As Boolean, ByVal peerGroupFoodItemXml As String, ByVal userState As Object)
            If (Me.SavePeerGroupFoodItemOperationCompleted Is Nothing) Then
                Me.SavePeerGroupFoodItemOperationCompleted = AddressOf Me.OnSavePeerGroupFoodItemOperationCompleted
            End If
            Me.InvokeAsync("SavePeerGroupFoodItem", New Object() {isAverage, peerGroupFoodItemXml}, Me.SavePeerGroupFoodItemOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SavePeerGroupFoodItemCompleted with the framework's completion data.
        ''' </summary>
        Private Sub OnSavePeerGroupFoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePeerGroupFoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePeerGroupFoodItemCompleted(Me, New SavePeerGroupFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no parameters. The list of store types is returned as one string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStoreTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStoreTypes() As String
            ' The empty argument array matches the parameterless method signature.
            Dim results() As Object = Me.Invoke("GetStoreTypes", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the lookup in the background.
        ''' </summary>
        Public Function BeginGetStoreTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStoreTypes", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the store type string from the reply, or rethrows the call's error.
        ''' </summary>
        Public Function EndGetStoreTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the lookup with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetStoreTypesAsync()
            Me.GetStoreTypesAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Reports through the GetStoreTypesCompleted event.
        ''' </summary>
        Public Overloads Sub GetStoreTypesAsync(ByVal userState As Object)
            If (Me.GetStoreTypesOperationCompleted Is Nothing) Then
                Me.GetStoreTypesOperationCompleted = AddressOf Me.OnGetStoreTypesOperationCompleted
            End If
            Me.InvokeAsync("GetStoreTypes", New Object(-1) {}, Me.GetStoreTypesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the completion data in GetStoreTypesCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetStoreTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStoreTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStoreTypesCompleted(Me, New GetStoreTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends one store type as a string. Any structure inside that string is left to the
        ''' server.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveStoreType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveStoreType(ByVal storeType As String) As String
            ' The storeType string is the only element in the request wrapper.
            Dim results() As Object = Me.Invoke("SaveStoreType", New Object() {storeType})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the save without blocking. Collect the result with EndSaveStoreType.
        ''' </summary>
        Public Function BeginSaveStoreType(ByVal storeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStoreType", New Object() {storeType}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any error from the call and returns the reply string.
        ''' </summary>
        Public Function EndSaveStoreType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub SaveStoreTypeAsync(ByVal storeType As String)
            Me.SaveStoreTypeAsync(storeType, Nothing)
        End Sub

        ''' <summary>
        ''' Reports through SaveStoreTypeCompleted instead of returning a value.
        ''' </summary>
        Public Overloads Sub SaveStoreTypeAsync(ByVal storeType As String, ByVal userState As Object)
            If (Me.SaveStoreTypeOperationCompleted Is Nothing) Then
                Me.SaveStoreTypeOperationCompleted = AddressOf Me.OnSaveStoreTypeOperationCompleted
            End If
            Me.InvokeAsync("SaveStoreType", New Object() {storeType}, Me.SaveStoreTypeOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveStoreTypeCompleted only when a handler is attached, with Results, Error,
        ''' Cancelled and UserState copied from the framework's args.
        ''' </summary>
        Private Sub OnSaveStoreTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStoreTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStoreTypeCompleted(Me, New SaveStoreTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
