' Client-side SOAP proxy calls for batch-issue records, batch-issue errors and letters, food item
' masters and staff lookup by serial number, each returning the service's reply as one string.
' Most operations come in three forms: a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based pair of Async overloads that pass a lazily cached
' completion delegate to InvokeAsync. That delegate's private handler turns the base
' InvokeCompletedEventArgs into an operation-specific Completed event, raised only when a handler
' is attached. The operation name string given to each base call selects the SOAP method, so it
' must match a method of this class that carries the SoapDocumentMethod attribute. The argument
' array must also follow that method's parameter order.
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

        '''<remarks/>
        Public Function EndSaveBatchIssueDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started for this IAsyncResult finishes, and rethrows
            ' any fault or transport error from it; the array holds the SOAP return value first.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The wrapped response's return value sits at index 0; if the service sent no value,
            ' CType of Nothing gives Nothing rather than an empty string.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveBatchIssueDetailAsync(ByVal BIDxml As String)
            ' Convenience overload that passes Nothing as userState, so the Completed event
            ' arrives with no state; callers that must match results to requests should use the
            ' two-argument form.
            Me.SaveBatchIssueDetailAsync(BIDxml, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveBatchIssueDetailAsync(ByVal BIDxml As String, ByVal userState As Object)
            ' The completion delegate is built once and cached in the field, so later calls reuse
            ' the same instance instead of allocating a new one each time.
            If (Me.SaveBatchIssueDetailOperationCompleted Is Nothing) Then
                ' Points at the private handler below, which InvokeAsync calls when the request
                ' finishes, on the caller's synchronization context where one exists.
                Me.SaveBatchIssueDetailOperationCompleted = AddressOf Me.OnSaveBatchIssueDetailOperationCompleted
            End If
            ' The XML string is the only element of the argument array; userState travels with the
            ' request, comes back in the event args, and is the key
            ' HttpWebClientProtocol.CancelAsync uses to cancel this call.
            Me.InvokeAsync("SaveBatchIssueDetail", New Object() {BIDxml}, Me.SaveBatchIssueDetailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' arg is typed Object because it arrives through the SendOrPostCallback signature that
        ''' InvokeAsync takes.
        ''' </summary>
        Private Sub OnSaveBatchIssueDetailOperationCompleted(ByVal arg As Object)
            ' SaveBatchIssueDetailCompletedEvent is the backing field Visual Basic generates for
            ' the SaveBatchIssueDetailCompleted event; it is Nothing when no handler is attached,
            ' and then the result is dropped without building event args.
            If (Not (Me.SaveBatchIssueDetailCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast holds;
                ' it carries Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach handlers alongside Results, so a handler can tell a
                ' failed or cancelled save from a successful one.
                RaiseEvent SaveBatchIssueDetailCompleted(Me, New SaveBatchIssueDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveBatchIssueErrors", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SaveBatchIssueErrors(ByVal BIEsXML As String) As String
            ' Blocking call: Invoke serializes BIEsXML as the one wrapped request element for
            ' SaveBatchIssueErrors and waits for the reply; a SOAP fault surfaces here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("SaveBatchIssueErrors", New Object() {BIEsXML})
            ' Index 0 of the result array is the method's return value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveBatchIssueErrors(ByVal BIEsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; callback runs when it completes and
            ' asyncState is kept on the returned IAsyncResult, which the caller must later pass to
            ' EndSaveBatchIssueErrors.
            Return Me.BeginInvoke("SaveBatchIssueErrors", New Object() {BIEsXML}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveBatchIssueErrors(ByVal asyncResult As System.IAsyncResult) As String
            ' Accepts only the IAsyncResult from BeginSaveBatchIssueErrors; calling it before
            ' completion blocks until the response arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking call: first element cast to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveBatchIssueErrorsAsync(ByVal BIEsXML As String)
            ' Delegates to the two-argument overload with no userState.
            Me.SaveBatchIssueErrorsAsync(BIEsXML, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveBatchIssueErrorsAsync(ByVal BIEsXML As String, ByVal userState As Object)
            ' One delegate per proxy instance serves every SaveBatchIssueErrors async call.
            If (Me.SaveBatchIssueErrorsOperationCompleted Is Nothing) Then
                Me.SaveBatchIssueErrorsOperationCompleted = AddressOf Me.OnSaveBatchIssueErrorsOperationCompleted
            End If
            ' The name must stay identical to the synchronous method above, because InvokeAsync
            ' looks the method up by this name to read its SOAP attribute and parameter list.
            Me.InvokeAsync("SaveBatchIssueErrors", New Object() {BIEsXML}, Me.SaveBatchIssueErrorsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per completed async SaveBatchIssueErrors call.
        ''' </summary>
        Private Sub OnSaveBatchIssueErrorsOperationCompleted(ByVal arg As Object)
            ' Skips all work when no SaveBatchIssueErrorsCompleted handler is attached.
            If (Not (Me.SaveBatchIssueErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive results, error, cancellation flag and user state through
                ' this operation's own args type.
                RaiseEvent SaveBatchIssueErrorsCompleted(Me, New SaveBatchIssueErrorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SetBatchIssueNumberOfChe" & _
            "cksMailAddress", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SetBatchIssueNumberOfChecksMailAddress(ByVal BatchIssueID As Integer) As String
            ' The SOAP action for this method is split over two literals in the attribute and
            ' joined at compile time; BatchIssueID is boxed as the one Integer argument.
            Dim results() As Object = Me.Invoke("SetBatchIssueNumberOfChecksMailAddress", New Object() {BatchIssueID})
            ' Return value from the first slot of the wrapped response.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSetBatchIssueNumberOfChecksMailAddress(ByVal BatchIssueID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the only handle
            ' EndSetBatchIssueNumberOfChecksMailAddress accepts.
            Return Me.BeginInvoke("SetBatchIssueNumberOfChecksMailAddress", New Object() {BatchIssueID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSetBatchIssueNumberOfChecksMailAddress(ByVal asyncResult As System.IAsyncResult) As String
            ' A failed call's exception is rethrown here, not at Begin time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SetBatchIssueNumberOfChecksMailAddressAsync(ByVal BatchIssueID As Integer)
            ' Single-argument form; the Completed event will carry Nothing as UserState.
            Me.SetBatchIssueNumberOfChecksMailAddressAsync(BatchIssueID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SetBatchIssueNumberOfChecksMailAddressAsync(ByVal BatchIssueID As Integer, ByVal userState As Object)
            ' Cached on first use and reused for later calls on this instance.
            If (Me.SetBatchIssueNumberOfChecksMailAddressOperationCompleted Is Nothing) Then
                Me.SetBatchIssueNumberOfChecksMailAddressOperationCompleted = AddressOf Me.OnSetBatchIssueNumberOfChecksMailAddressOperationCompleted
            End If
            ' An ID such as 42 goes out as the single element of the argument array, New Object()
            ' {42}.
            Me.InvokeAsync("SetBatchIssueNumberOfChecksMailAddress", New Object() {BatchIssueID}, Me.SetBatchIssueNumberOfChecksMailAddressOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Reached only through the delegate cached by the Async overload.
        ''' </summary>
        Private Sub OnSetBatchIssueNumberOfChecksMailAddressOperationCompleted(ByVal arg As Object)
            ' The handler check happens at completion, so a handler attached after the request was
            ' started still receives the event.
            If (Not (Me.SetBatchIssueNumberOfChecksMailAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged to subscribers.
                RaiseEvent SetBatchIssueNumberOfChecksMailAddressCompleted(Me, New SetBatchIssueNumberOfChecksMailAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBatchIssueLetters", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetBatchIssueLetters(ByVal BatchIssueID As Integer) As String
            ' Sends the batch issue ID and returns the reply string as received; the proxy does no
            ' parsing of it.
            Dim results() As Object = Me.Invoke("GetBatchIssueLetters", New Object() {BatchIssueID})
            ' First slot of the response, cast to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetBatchIssueLetters(ByVal BatchIssueID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetBatchIssueLetters; pair it with EndGetBatchIssueLetters.
            Return Me.BeginInvoke("GetBatchIssueLetters", New Object() {BatchIssueID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBatchIssueLetters(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the request is still running, then rethrows any error it met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBatchIssueLettersAsync(ByVal BatchIssueID As Integer)
            ' Forwards with Nothing as userState.
            Me.GetBatchIssueLettersAsync(BatchIssueID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBatchIssueLettersAsync(ByVal BatchIssueID As Integer, ByVal userState As Object)
            ' Cache the completion delegate on first use.
            If (Me.GetBatchIssueLettersOperationCompleted Is Nothing) Then
                Me.GetBatchIssueLettersOperationCompleted = AddressOf Me.OnGetBatchIssueLettersOperationCompleted
            End If
            ' Same one-element argument array as the blocking call.
            Me.InvokeAsync("GetBatchIssueLetters", New Object() {BatchIssueID}, Me.GetBatchIssueLettersOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base completion args into the GetBatchIssueLettersCompleted event.
        ''' </summary>
        Private Sub OnGetBatchIssueLettersOperationCompleted(ByVal arg As Object)
            ' Nothing attached means nothing to raise.
            If (Not (Me.GetBatchIssueLettersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this proxy as sender.
                RaiseEvent GetBatchIssueLettersCompleted(Me, New GetBatchIssueLettersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateBatchIssueDetail", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function UpdateBatchIssueDetail(ByVal BatchIssueId As Integer, ByVal FoodInstrumentSetId As Integer, ByVal ModifyUserId As String, ByVal UpdateMode As String, ByVal ReceivedDate As String, ByVal AddedDttm As String) As String
            ' The six values must stay in this order, because Invoke maps array positions to the
            ' parameters of UpdateBatchIssueDetail: {7, 12, user, mode, received, added} sends 7
            ' as BatchIssueId and 12 as FoodInstrumentSetId. Both dates travel as strings, in
            ' whatever format the caller supplies.
            Dim results() As Object = Me.Invoke("UpdateBatchIssueDetail", New Object() {BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, ReceivedDate, AddedDttm})
            ' Return value taken from index 0.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUpdateBatchIssueDetail(ByVal BatchIssueId As Integer, ByVal FoodInstrumentSetId As Integer, ByVal ModifyUserId As String, ByVal UpdateMode As String, ByVal ReceivedDate As String, ByVal AddedDttm As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-element array as the blocking call, followed by the callback and state
            ' BeginInvoke expects.
            Return Me.BeginInvoke("UpdateBatchIssueDetail", New Object() {BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, ReceivedDate, AddedDttm}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUpdateBatchIssueDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginUpdateBatchIssueDetail.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateBatchIssueDetailAsync(ByVal BatchIssueId As Integer, ByVal FoodInstrumentSetId As Integer, ByVal ModifyUserId As String, ByVal UpdateMode As String, ByVal ReceivedDate As String, ByVal AddedDttm As String)
            ' Forwards all six values plus Nothing for userState.
            Me.UpdateBatchIssueDetailAsync(BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, ReceivedDate, AddedDttm, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateBatchIssueDetailAsync(ByVal BatchIssueId As Integer, ByVal FoodInstrumentSetId As Integer, ByVal ModifyUserId As String, ByVal UpdateMode As String, ByVal ReceivedDate As String, ByVal AddedDttm As String, ByVal userState As Object)
            ' One cached delegate for every UpdateBatchIssueDetail async call on this instance.
            If (Me.UpdateBatchIssueDetailOperationCompleted Is Nothing) Then
                Me.UpdateBatchIssueDetailOperationCompleted = AddressOf Me.OnUpdateBatchIssueDetailOperationCompleted
            End If
            ' The argument array is built fresh per call, so concurrent calls each send their own
            ' values.
            Me.InvokeAsync("UpdateBatchIssueDetail", New Object() {BatchIssueId, FoodInstrumentSetId, ModifyUserId, UpdateMode, ReceivedDate, AddedDttm}, Me.UpdateBatchIssueDetailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an async UpdateBatchIssueDetail call finishes.
        ''' </summary>
        Private Sub OnUpdateBatchIssueDetailOperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is attached.
            If (Not (Me.UpdateBatchIssueDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the reply, error, cancel flag and their own userState back.
                RaiseEvent UpdateBatchIssueDetailCompleted(Me, New UpdateBatchIssueDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBatchIssueDetail", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetBatchIssueDetail(ByVal batchIssueId As Integer, ByVal foodInstrumentSetId As Integer) As String
            ' Two Integer keys go out in order, batchIssueId first then foodInstrumentSetId;
            ' swapping them in the array would send each value under the other parameter name.
            Dim results() As Object = Me.Invoke("GetBatchIssueDetail", New Object() {batchIssueId, foodInstrumentSetId})
            ' First response slot, cast to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetBatchIssueDetail(ByVal batchIssueId As Integer, ByVal foodInstrumentSetId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same two-key request; the callback fires when the reply or an error
            ' arrives.
            Return Me.BeginInvoke("GetBatchIssueDetail", New Object() {batchIssueId, foodInstrumentSetId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBatchIssueDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the request begun by BeginGetBatchIssueDetail.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBatchIssueDetailAsync(ByVal batchIssueId As Integer, ByVal foodInstrumentSetId As Integer)
            ' No userState: the event's UserState will be Nothing.
            Me.GetBatchIssueDetailAsync(batchIssueId, foodInstrumentSetId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBatchIssueDetailAsync(ByVal batchIssueId As Integer, ByVal foodInstrumentSetId As Integer, ByVal userState As Object)
            ' Lazy delegate creation, shared by later calls.
            If (Me.GetBatchIssueDetailOperationCompleted Is Nothing) Then
                Me.GetBatchIssueDetailOperationCompleted = AddressOf Me.OnGetBatchIssueDetailOperationCompleted
            End If
            ' Both keys are passed in the same order as in the blocking call.
            Me.InvokeAsync("GetBatchIssueDetail", New Object() {batchIssueId, foodInstrumentSetId}, Me.GetBatchIssueDetailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion path for GetBatchIssueDetailAsync.
        ''' </summary>
        Private Sub OnGetBatchIssueDetailOperationCompleted(ByVal arg As Object)
            ' Nothing to do when GetBatchIssueDetailCompleted has no handler.
            If (Not (Me.GetBatchIssueDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the base results forwarded.
                RaiseEvent GetBatchIssueDetailCompleted(Me, New GetBatchIssueDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBatchIssueDetailByFISet", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetBatchIssueDetailByFISet(ByVal FoodInstrumentSetId As Integer) As String
            ' Looks up by food instrument set ID alone, sent as the only request element.
            Dim results() As Object = Me.Invoke("GetBatchIssueDetailByFISet", New Object() {FoodInstrumentSetId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetBatchIssueDetailByFISet(ByVal FoodInstrumentSetId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; the IAsyncResult must go to EndGetBatchIssueDetailByFISet.
            Return Me.BeginInvoke("GetBatchIssueDetailByFISet", New Object() {FoodInstrumentSetId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBatchIssueDetailByFISet(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBatchIssueDetailByFISetAsync(ByVal FoodInstrumentSetId As Integer)
            ' Forwards with Nothing as userState.
            Me.GetBatchIssueDetailByFISetAsync(FoodInstrumentSetId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBatchIssueDetailByFISetAsync(ByVal FoodInstrumentSetId As Integer, ByVal userState As Object)
            ' Built once per proxy instance.
            If (Me.GetBatchIssueDetailByFISetOperationCompleted Is Nothing) Then
                Me.GetBatchIssueDetailByFISetOperationCompleted = AddressOf Me.OnGetBatchIssueDetailByFISetOperationCompleted
            End If
            ' One-element array holding the set ID.
            Me.InvokeAsync("GetBatchIssueDetailByFISet", New Object() {FoodInstrumentSetId}, Me.GetBatchIssueDetailByFISetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns InvokeAsync's completion into GetBatchIssueDetailByFISetCompleted.
        ''' </summary>
        Private Sub OnGetBatchIssueDetailByFISetOperationCompleted(ByVal arg As Object)
            ' Checked at completion time, not when the call began.
            If (Not (Me.GetBatchIssueDetailByFISetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four base values unchanged.
                RaiseEvent GetBatchIssueDetailByFISetCompleted(Me, New GetBatchIssueDetailByFISetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateLastCheckLDTUForList", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function UpdateLastCheckLDTUForList(ByVal SWIDsXML As String, ByVal userid As String) As String
            ' The identifier list travels as one XML string in the first slot, so the request
            ' always has exactly two elements, SWIDsXML then userid, however many identifiers the
            ' XML holds.
            Dim results() As Object = Me.Invoke("UpdateLastCheckLDTUForList", New Object() {SWIDsXML, userid})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUpdateLastCheckLDTUForList(ByVal SWIDsXML As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array, then callback and state.
            Return Me.BeginInvoke("UpdateLastCheckLDTUForList", New Object() {SWIDsXML, userid}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUpdateLastCheckLDTUForList(ByVal asyncResult As System.IAsyncResult) As String
            ' Accepts only the IAsyncResult from BeginUpdateLastCheckLDTUForList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateLastCheckLDTUForListAsync(ByVal SWIDsXML As String, ByVal userid As String)
            ' Passes Nothing as userState.
            Me.UpdateLastCheckLDTUForListAsync(SWIDsXML, userid, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateLastCheckLDTUForListAsync(ByVal SWIDsXML As String, ByVal userid As String, ByVal userState As Object)
            ' Cached completion delegate, created on the first async call.
            If (Me.UpdateLastCheckLDTUForListOperationCompleted Is Nothing) Then
                Me.UpdateLastCheckLDTUForListOperationCompleted = AddressOf Me.OnUpdateLastCheckLDTUForListOperationCompleted
            End If
            ' Argument order matches the blocking call: XML first, user ID second.
            Me.InvokeAsync("UpdateLastCheckLDTUForList", New Object() {SWIDsXML, userid}, Me.UpdateLastCheckLDTUForListOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler for UpdateLastCheckLDTUForListAsync.
        ''' </summary>
        Private Sub OnUpdateLastCheckLDTUForListOperationCompleted(ByVal arg As Object)
            ' Nothing attached means the result is dropped.
            If (Not (Me.UpdateLastCheckLDTUForListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this proxy as sender.
                RaiseEvent UpdateLastCheckLDTUForListCompleted(Me, New UpdateLastCheckLDTUForListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemMasters", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodItemMasters() As String
            ' New Object(-1) {} is an empty array: an upper bound of -1 means zero elements,
            ' matching a method that takes no parameters.
            Dim results() As Object = Me.Invoke("GetFoodItemMasters", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetFoodItemMasters(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array; only callback and state are supplied.
            Return Me.BeginInvoke("GetFoodItemMasters", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetFoodItemMasters(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply arrives and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetFoodItemMastersAsync()
            ' The only argument is Nothing, which resolves to the userState overload.
            Me.GetFoodItemMastersAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetFoodItemMastersAsync(ByVal userState As Object)
            ' Delegate created on first use and reused.
            If (Me.GetFoodItemMastersOperationCompleted Is Nothing) Then
                Me.GetFoodItemMastersOperationCompleted = AddressOf Me.OnGetFoodItemMastersOperationCompleted
            End If
            ' Sends no arguments; userState still rides along for the Completed event.
            Me.InvokeAsync("GetFoodItemMasters", New Object(-1) {}, Me.GetFoodItemMastersOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion path for GetFoodItemMastersAsync.
        ''' </summary>
        Private Sub OnGetFoodItemMastersOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler is attached.
            If (Not (Me.GetFoodItemMastersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancel flag and user state.
                RaiseEvent GetFoodItemMastersCompleted(Me, New GetFoodItemMastersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetStaffMemberIDOnFoodInst" & _
            "rument", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetStaffMemberIDOnFoodInstrument(ByVal SerialNo As String) As String
            ' SerialNo is sent as a string, so leading zeros or letters in a serial number reach
            ' the service as typed.
            Dim results() As Object = Me.Invoke("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetStaffMemberIDOnFoodInstrument(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the lookup; finish it with EndGetStaffMemberIDOnFoodInstrument.
            Return Me.BeginInvoke("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetStaffMemberIDOnFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Must get the IAsyncResult from the Begin call above.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetStaffMemberIDOnFoodInstrumentAsync(ByVal SerialNo As String)
            ' Forwards with Nothing as userState.
            Me.GetStaffMemberIDOnFoodInstrumentAsync(SerialNo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetStaffMemberIDOnFoodInstrumentAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' Cached after the first async call.
            If (Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted Is Nothing) Then
                Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted = AddressOf Me.OnGetStaffMemberIDOnFoodInstrumentOperationCompleted
            End If
            ' The serial number is the only array element.
            Me.InvokeAsync("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo}, Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler for GetStaffMemberIDOnFoodInstrumentAsync.
        ''' </summary>
        Private Sub OnGetStaffMemberIDOnFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' Nothing to raise when no handler is attached.
            If (Not (Me.GetStaffMemberIDOnFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the reply string, or the error or cancellation, with their
                ' userState.
                RaiseEvent GetStaffMemberIDOnFoodInstrumentCompleted(Me, New GetStaffMemberIDOnFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
