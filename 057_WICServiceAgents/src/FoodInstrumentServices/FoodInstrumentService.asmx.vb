' Client-side SOAP proxy that sends food prescription, EBT issuance cross-reference and UPC
' requests to a remote web service and returns each reply as one unparsed string. Most operations
' are offered in three shapes: a blocking call through Invoke, a Begin/End pair for the
' IAsyncResult pattern, and an Async method whose completion is reported by an event. All shapes
' of one operation pass the same method-name string, so the framework takes the SOAP action,
' namespaces and extensions from the blocking method's attributes. Each Async shape caches one
' completion delegate per operation, created on first use, and raises its event only when a
' handler is attached.
Imports System.Web.Services
Imports Wic.Data

Namespace FoodInstrumentServices

    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Document/literal with wrapped parameters: the argument travels inside an element named
        ''' after the operation in the request namespace, and the reply string is read from the
        ''' matching response element. The first attribute argument is the SOAPAction header sent
        ''' with each request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTIssuanceCrossRefs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetEBTIssuanceCrossRefs(ByVal issuanceNumbers As String) As String
            ' Invoke finds this method's SOAP metadata by the name passed here, so the string must
            ' match the method name exactly and the array must follow the parameter order. The
            ' call blocks until the reply arrives, and a SOAP fault or transport failure is thrown
            ' as an exception rather than returned.
            Dim results() As Object = Me.Invoke("GetEBTIssuanceCrossRefs", New Object() {issuanceNumbers})
            ' The return value is the first element of the results array; a nil return element
            ' comes back as Nothing, which CType passes through unchanged.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking; callback runs when it finishes, and the
        ''' returned IAsyncResult must then be passed to EndGetEBTIssuanceCrossRefs to obtain the
        ''' string.
        ''' </summary>
        Public Function BeginGetEBTIssuanceCrossRefs(ByVal issuanceNumbers As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTIssuanceCrossRefs", New Object() {issuanceNumbers}, callback, asyncState)
        End Function

        Public Function EndGetEBTIssuanceCrossRefs(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error from it, so
            ' failures of the Begin call surface only when this method is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so callers that start several of these at once cannot tell
        ''' the completions apart from the event arguments alone.
        ''' </summary>
        Public Overloads Sub GetEBTIssuanceCrossRefsAsync(ByVal issuanceNumbers As String)
            Me.GetEBTIssuanceCrossRefsAsync(issuanceNumbers, Nothing)
        End Sub

        Public Overloads Sub GetEBTIssuanceCrossRefsAsync(ByVal issuanceNumbers As String, ByVal userState As Object)
            ' The completion delegate is built once and kept in a field, so every later call of
            ' this operation reuses the same callback instead of creating a new one.
            If (Me.GetEBTIssuanceCrossRefsOperationCompleted Is Nothing) Then
                Me.GetEBTIssuanceCrossRefsOperationCompleted = AddressOf Me.OnGetEBTIssuanceCrossRefsOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the framework calls
            ' the cached delegate with an InvokeCompletedEventArgs, posted through the
            ' synchronization context captured at this call, such as the UI thread of a forms
            ' application.
            Me.InvokeAsync("GetEBTIssuanceCrossRefs", New Object() {issuanceNumbers}, Me.GetEBTIssuanceCrossRefsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the framework's general completion data into the typed event arguments for this
        ''' operation.
        ''' </summary>
        Private Sub OnGetEBTIssuanceCrossRefsOperationCompleted(ByVal arg As Object)
            ' GetEBTIssuanceCrossRefsCompletedEvent is the backing field VB generates for the
            ' event; it is Nothing when no handler is attached, and then the reply and any error
            ' are discarded without notice.
            If (Not (Me.GetEBTIssuanceCrossRefsCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync passing InvokeCompletedEventArgs to this
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged; a handler
                ' should check Error and Cancelled before using the reply, because a failed call
                ' carries no usable result.
                RaiseEvent GetEBTIssuanceCrossRefsCompleted(Me, New GetEBTIssuanceCrossRefsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The method name ends in lower-case "refs", and that exact spelling is what the
        ''' SOAPAction and the Invoke name string carry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetIncompleteEBTIssuanceCrossrefs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetIncompleteEBTIssuanceCrossrefs(ByVal issuanceNumbers As String) As String
            ' Takes the same issuance-number string as GetEBTIssuanceCrossRefs; on the client side
            ' only the operation name sent differs.
            Dim results() As Object = Me.Invoke("GetIncompleteEBTIssuanceCrossrefs", New Object() {issuanceNumbers})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the IAsyncResult pair; the operation name must match the blocking method
        ''' so the same attributes apply.
        ''' </summary>
        Public Function BeginGetIncompleteEBTIssuanceCrossrefs(ByVal issuanceNumbers As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIncompleteEBTIssuanceCrossrefs", New Object() {issuanceNumbers}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Errors from the request are raised here rather than in the callback.
        ''' </summary>
        Public Function EndGetIncompleteEBTIssuanceCrossrefs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' userState becomes Nothing, so completions of overlapping calls carry no distinguishing
        ''' state.
        ''' </summary>
        Public Overloads Sub GetIncompleteEBTIssuanceCrossrefsAsync(ByVal issuanceNumbers As String)
            Me.GetIncompleteEBTIssuanceCrossrefsAsync(issuanceNumbers, Nothing)
        End Sub

        Public Overloads Sub GetIncompleteEBTIssuanceCrossrefsAsync(ByVal issuanceNumbers As String, ByVal userState As Object)
            ' The delegate is created lazily on the first Async call and reused afterwards.
            If (Me.GetIncompleteEBTIssuanceCrossrefsOperationCompleted Is Nothing) Then
                Me.GetIncompleteEBTIssuanceCrossrefsOperationCompleted = AddressOf Me.OnGetIncompleteEBTIssuanceCrossrefsOperationCompleted
            End If
            ' Completion is reported later through
            ' OnGetIncompleteEBTIssuanceCrossrefsOperationCompleted, not through a return value.
            Me.InvokeAsync("GetIncompleteEBTIssuanceCrossrefs", New Object() {issuanceNumbers}, Me.GetIncompleteEBTIssuanceCrossrefsOperationCompleted, userState)
        End Sub

        Private Sub OnGetIncompleteEBTIssuanceCrossrefsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed result, including any error, is ignored.
            If (Not (Me.GetIncompleteEBTIssuanceCrossrefsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments keep the caller's userState so a handler can match a
                ' completion to the call that started it.
                RaiseEvent GetIncompleteEBTIssuanceCrossrefsCompleted(Me, New GetIncompleteEBTIssuanceCrossrefsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The argument is sent as a plain string element, so any XML inside it is escaped as text
        ''' rather than placed as child elements of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveEBTIssuanceCrossrefs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function SaveEBTIssuanceCrossrefs(ByVal ebtIssuanceCrossRefsXML As String) As String
            ' The server's reply string is returned as-is; no status in it is checked here.
            Dim results() As Object = Me.Invoke("SaveEBTIssuanceCrossrefs", New Object() {ebtIssuanceCrossRefsXML})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start of the save; the request is already under way when this returns.
        ''' </summary>
        Public Function BeginSaveEBTIssuanceCrossrefs(ByVal ebtIssuanceCrossRefsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEBTIssuanceCrossrefs", New Object() {ebtIssuanceCrossRefsXML}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any failure of the save shows up here as an exception.
        ''' </summary>
        Public Function EndSaveEBTIssuanceCrossrefs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Uses Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveEBTIssuanceCrossrefsAsync(ByVal ebtIssuanceCrossRefsXML As String)
            Me.SaveEBTIssuanceCrossrefsAsync(ebtIssuanceCrossRefsXML, Nothing)
        End Sub

        Public Overloads Sub SaveEBTIssuanceCrossrefsAsync(ByVal ebtIssuanceCrossRefsXML As String, ByVal userState As Object)
            ' Lazy creation of the shared completion callback for this operation.
            If (Me.SaveEBTIssuanceCrossrefsOperationCompleted Is Nothing) Then
                Me.SaveEBTIssuanceCrossrefsOperationCompleted = AddressOf Me.OnSaveEBTIssuanceCrossrefsOperationCompleted
            End If
            ' Returns before the save completes; the outcome is known only in the
            ' SaveEBTIssuanceCrossrefsCompleted event.
            Me.InvokeAsync("SaveEBTIssuanceCrossrefs", New Object() {ebtIssuanceCrossRefsXML}, Me.SaveEBTIssuanceCrossrefsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveEBTIssuanceCrossrefsOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when nobody subscribed; the save still runs,
            ' but its outcome is not reported.
            If (Not (Me.SaveEBTIssuanceCrossrefsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry Error and Cancelled, so a failed save is reported through the
                ' event rather than thrown.
                RaiseEvent SaveEBTIssuanceCrossrefsCompleted(Me, New SaveEBTIssuanceCrossrefsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Two parameters, each serialized as its own child element of the wrapped request in
        ''' declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date) As String
            ' The array order stateWicId then prescriptionDate must match the parameter order of
            ' this method, or the values would be sent under the wrong elements.
            Dim results() As Object = Me.Invoke("GetFoodPrescription", New Object() {stateWicId, prescriptionDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same two values as the blocking call, packed in the same order.
        ''' </summary>
        Public Function BeginGetFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodPrescription", New Object() {stateWicId, prescriptionDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply string once the request finishes; errors are rethrown here.
        ''' </summary>
        Public Function EndGetFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date)
            Me.GetFoodPrescriptionAsync(stateWicId, prescriptionDate, Nothing)
        End Sub

        Public Overloads Sub GetFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal userState As Object)
            ' The callback field is filled on first use only.
            If (Me.GetFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.GetFoodPrescriptionOperationCompleted = AddressOf Me.OnGetFoodPrescriptionOperationCompleted
            End If
            ' Both values are captured in the array now, so later changes to the caller's
            ' variables do not affect this request.
            Me.InvokeAsync("GetFoodPrescription", New Object() {stateWicId, prescriptionDate}, Me.GetFoodPrescriptionOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodPrescriptionOperationCompleted(ByVal arg As Object)
            ' No handler means the prescription reply is discarded.
            If (Not (Me.GetFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in the typed arguments for this operation.
                RaiseEvent GetFoodPrescriptionCompleted(Me, New GetFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The two attributes appear in the other order here; attribute order has no effect on the
        ''' call.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         Public Function SaveFoodPrescriptions(ByVal foodPrescriptions As String) As String
            ' Takes the plural foodPrescriptions string and targets SaveFoodPrescriptions, a
            ' different remote operation from the single SaveFoodPrescription below.
            Dim results() As Object = Me.Invoke("SaveFoodPrescriptions", New Object() {foodPrescriptions})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the pair; pair every call with EndSaveFoodPrescriptions to collect the
        ''' result or error.
        ''' </summary>
        Public Function BeginSaveFoodPrescriptions(ByVal foodPrescriptions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodPrescriptions", New Object() {foodPrescriptions}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until done if called before completion.
        ''' </summary>
        Public Function EndSaveFoodPrescriptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub SaveFoodPrescriptionsAsync(ByVal foodPrescriptions As String)
            Me.SaveFoodPrescriptionsAsync(foodPrescriptions, Nothing)
        End Sub

        Public Overloads Sub SaveFoodPrescriptionsAsync(ByVal foodPrescriptions As String, ByVal userState As Object)
            ' Shares one callback across every SaveFoodPrescriptionsAsync call on this instance.
            If (Me.SaveFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.SaveFoodPrescriptionsOperationCompleted = AddressOf Me.OnSaveFoodPrescriptionsOperationCompleted
            End If
            ' Returns immediately; the outcome arrives through SaveFoodPrescriptionsCompleted.
            Me.InvokeAsync("SaveFoodPrescriptions", New Object() {foodPrescriptions}, Me.SaveFoodPrescriptionsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.SaveFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the error and cancel flags through for the handler to check.
                RaiseEvent SaveFoodPrescriptionsCompleted(Me, New SaveFoodPrescriptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Single-prescription save; the string is sent as one text element like the other save
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function SaveFoodPrescription(ByVal foodPrescription As String) As String
            ' The name string must stay in step with the method name for Invoke to find this
            ' method's metadata.
            Dim results() As Object = Me.Invoke("SaveFoodPrescription", New Object() {foodPrescription})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the single save without blocking.
        ''' </summary>
        Public Function BeginSaveFoodPrescription(ByVal foodPrescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodPrescription", New Object() {foodPrescription}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Exceptions from the save surface here.
        ''' </summary>
        Public Function EndSaveFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub SaveFoodPrescriptionAsync(ByVal foodPrescription As String)
            Me.SaveFoodPrescriptionAsync(foodPrescription, Nothing)
        End Sub

        Public Overloads Sub SaveFoodPrescriptionAsync(ByVal foodPrescription As String, ByVal userState As Object)
            ' Delegate cached on first use.
            If (Me.SaveFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.SaveFoodPrescriptionOperationCompleted = AddressOf Me.OnSaveFoodPrescriptionOperationCompleted
            End If
            ' Completion is reported through SaveFoodPrescriptionCompleted.
            Me.InvokeAsync("SaveFoodPrescription", New Object() {foodPrescription}, Me.SaveFoodPrescriptionOperationCompleted, userState)
        End Sub

        Private Sub OnSaveFoodPrescriptionOperationCompleted(ByVal arg As Object)
            ' Without a handler the result is dropped.
            If (Not (Me.SaveFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed arguments for the single-save completion.
                RaiseEvent SaveFoodPrescriptionCompleted(Me, New SaveFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same key as GetFoodPrescription, a state WIC id plus a prescription date, to
        ''' name what to delete.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         Public Function DeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date) As String
            ' The reply string is returned unparsed, so the caller must read it to learn the
            ' outcome.
            Dim results() As Object = Me.Invoke("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same key values, same order, sent without blocking.
        ''' </summary>
        Public Function BeginDeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any failure of the delete is rethrown here.
        ''' </summary>
        Public Function EndDeleteFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub DeleteFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date)
            Me.DeleteFoodPrescriptionAsync(stateWicId, prescriptionDate, Nothing)
        End Sub

        Public Overloads Sub DeleteFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal userState As Object)
            ' Lazy creation of the delete completion callback.
            If (Me.DeleteFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.DeleteFoodPrescriptionOperationCompleted = AddressOf Me.OnDeleteFoodPrescriptionOperationCompleted
            End If
            ' Returns before the delete finishes.
            Me.InvokeAsync("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate}, Me.DeleteFoodPrescriptionOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteFoodPrescriptionOperationCompleted(ByVal arg As Object)
            ' No handler, no report of the delete's result.
            If (Not (Me.DeleteFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data as typed arguments.
                RaiseEvent DeleteFoodPrescriptionCompleted(Me, New DeleteFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Three parameters; asOfDate and dateOfBirth are separate Date elements, so swapping them
        ''' in the array would send each under the other's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetFoodPrescriptions(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date) As String
            ' Order in the array is stateWicId, asOfDate, dateOfBirth, matching the method
            ' signature.
            Dim results() As Object = Me.Invoke("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half with the same three values in the same order.
        ''' </summary>
        Public Function BeginGetFoodPrescriptions(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows errors; returns the reply string.
        ''' </summary>
        Public Function EndGetFoodPrescriptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date)
            Me.GetFoodPrescriptionsAsync(stateWicId, asOfDate, dateOfBirth, Nothing)
        End Sub

        Public Overloads Sub GetFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date, ByVal userState As Object)
            ' Cached callback, created once.
            If (Me.GetFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.GetFoodPrescriptionsOperationCompleted = AddressOf Me.OnGetFoodPrescriptionsOperationCompleted
            End If
            ' Result arrives in GetFoodPrescriptionsCompleted.
            Me.InvokeAsync("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth}, Me.GetFoodPrescriptionsOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.GetFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the caller's userState back so overlapping calls can be told apart.
                RaiseEvent GetFoodPrescriptionsCompleted(Me, New GetFoodPrescriptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' No parameters; the wrapped request element is sent empty.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         Public Function GetAllUPCs() As String
            ' New Object(-1) {} has upper bound -1, that is zero elements, which matches a web
            ' method that takes no arguments.
            Dim results() As Object = Me.Invoke("GetAllUPCs", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Only the callback and state are needed, since the operation has no arguments.
        ''' </summary>
        Public Function BeginGetAllUPCs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllUPCs", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the first result element as a string.
        ''' </summary>
        Public Function EndGetAllUPCs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetAllUPCsAsync()
            ' The Nothing here is the userState, not an argument of the operation.
            Me.GetAllUPCsAsync(Nothing)
        End Sub

        Public Overloads Sub GetAllUPCsAsync(ByVal userState As Object)
            ' Lazily creates the shared callback.
            If (Me.GetAllUPCsOperationCompleted Is Nothing) Then
                Me.GetAllUPCsOperationCompleted = AddressOf Me.OnGetAllUPCsOperationCompleted
            End If
            ' The empty array again stands for the empty argument list.
            Me.InvokeAsync("GetAllUPCs", New Object(-1) {}, Me.GetAllUPCsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllUPCsOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.GetAllUPCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed arguments for the UPC list completion.
                RaiseEvent GetAllUPCsCompleted(Me, New GetAllUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless operation with the same binding as GetAllUPCs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllMappedUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetAllMappedUPCs() As String
            ' Zero-length argument array, as the operation takes no inputs.
            Dim results() As Object = Me.Invoke("GetAllMappedUPCs", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start with no arguments.
        ''' </summary>
        Public Function BeginGetAllMappedUPCs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMappedUPCs", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows errors and returns the string.
        ''' </summary>
        Public Function EndGetAllMappedUPCs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetAllMappedUPCsAsync()
            Me.GetAllMappedUPCsAsync(Nothing)
        End Sub

        Public Overloads Sub GetAllMappedUPCsAsync(ByVal userState As Object)
            ' Callback cached on first use.
            If (Me.GetAllMappedUPCsOperationCompleted Is Nothing) Then
                Me.GetAllMappedUPCsOperationCompleted = AddressOf Me.OnGetAllMappedUPCsOperationCompleted
            End If
            ' Returns at once; the result arrives through GetAllMappedUPCsCompleted.
            Me.InvokeAsync("GetAllMappedUPCs", New Object(-1) {}, Me.GetAllMappedUPCsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllMappedUPCsOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetAllMappedUPCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed completion arguments for the mapped UPC list.
                RaiseEvent GetAllMappedUPCsCompleted(Me, New GetAllMappedUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless operation sent under its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllUPCsDataset", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
         Public Function GetAllUPCsDataset() As String
            ' Only a blocking form exists for this operation, and its reply is returned as one
            ' string like the rest.
            Dim results() As Object = Me.Invoke("GetAllUPCsDataset", New Object(-1) {})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
