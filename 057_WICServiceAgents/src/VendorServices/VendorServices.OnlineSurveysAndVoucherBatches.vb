' Provides client-side SOAP calls to a vendor web service for online price surveys, online
' applications and invitations, sanction-point list items, and voucher batches and
' reconciliations. Most operations come in three forms, all built on SoapHttpClientProtocol: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based ...Async pair through InvokeAsync. The event form creates a per-operation callback
' delegate on first use, stores it in a field and hands it to InvokeAsync. That callback then
' turns the framework's InvokeCompletedEventArgs into the operation's own completion event. Each
' form names its operation by a method-name string, so that string, the order of the argument
' array and the method carrying SoapDocumentMethodAttribute must stay in step.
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
        Public Function BeginSaveOnlinePriceSurveyResponses(ByVal responses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the survey-responses call without blocking and returns the IAsyncResult that
            ' must later be passed to EndSaveOnlinePriceSurveyResponses. The name string must
            ' match a method of this class that carries the SOAP attributes, because the base
            ' class finds the message format by that name.
            Return Me.BeginInvoke("SaveOnlinePriceSurveyResponses", New Object() {responses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOnlinePriceSurveyResponses(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the Begin method finishes, then rethrows
            ' any fault or transport error from it, so failures surface here rather than in the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the results array holds the service's return value; under Option Strict
            ' Off the CType is a plain conversion, and a null return stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOnlinePriceSurveyResponsesAsync(ByVal responses As String)
            ' Passes Nothing as user state, so handlers of the completion event cannot tell this
            ' call apart from another started the same way; use the two-argument overload to tag
            ' calls that run at the same time.
            Me.SaveOnlinePriceSurveyResponsesAsync(responses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOnlinePriceSurveyResponsesAsync(ByVal responses As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and reused by every later
            ' one on this proxy instance.
            If (Me.SaveOnlinePriceSurveyResponsesOperationCompleted Is Nothing) Then
                Me.SaveOnlinePriceSurveyResponsesOperationCompleted = AddressOf Me.OnSaveOnlinePriceSurveyResponsesOperationCompleted
            End If
            ' InvokeAsync runs the request in the background and, when it completes, posts the
            ' cached callback through the AsyncOperation it captured here, so a call started on a
            ' UI thread gets its completion event back on that thread.
            Me.InvokeAsync("SaveOnlinePriceSurveyResponses", New Object() {responses}, Me.SaveOnlinePriceSurveyResponsesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback argument into the typed
        ''' SaveOnlinePriceSurveyResponsesCompleted event; arg is the InvokeCompletedEventArgs that
        ''' the base class passes to this callback.
        ''' </summary>
        Private Sub OnSaveOnlinePriceSurveyResponsesOperationCompleted(ByVal arg As Object)
            ' The ...Event field is the hidden backing field Visual Basic creates for the event
            ' and is Nothing while no handler is attached, so the check skips building event
            ' arguments when nobody listens.
            If (Not (Me.SaveOnlinePriceSurveyResponsesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged; a handler
                ' should check Error and Cancelled before it reads a result.
                RaiseEvent SaveOnlinePriceSurveyResponsesCompleted(Me, New SaveOnlinePriceSurveyResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendOnlinePriceSurvey", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SendOnlinePriceSurvey(ByVal vendors As String) As String
            ' Blocks until the response arrives. The one-element array maps by position onto the
            ' vendors parameter, and Invoke throws a SoapException if the service answers with a
            ' fault.
            Dim results() As Object = Me.Invoke("SendOnlinePriceSurvey", New Object() {vendors})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendOnlinePriceSurvey(ByVal vendors As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument array as the blocking
            ' SendOnlinePriceSurvey, so both produce the same request.
            Return Me.BeginInvoke("SendOnlinePriceSurvey", New Object() {vendors}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendOnlinePriceSurvey(ByVal asyncResult As System.IAsyncResult) As String
            ' Only accepts the IAsyncResult returned by BeginSendOnlinePriceSurvey, and blocks
            ' until that call is done.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendOnlinePriceSurveyAsync(ByVal vendors As String)
            ' Delegates with a Nothing user state; concurrent callers that need to match results
            ' should use the overload that takes a user state.
            Me.SendOnlinePriceSurveyAsync(vendors, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendOnlinePriceSurveyAsync(ByVal vendors As String, ByVal userState As Object)
            ' The callback delegate is created lazily on first use, so no delegate exists until
            ' this operation is first called asynchronously.
            If (Me.SendOnlinePriceSurveyOperationCompleted Is Nothing) Then
                Me.SendOnlinePriceSurveyOperationCompleted = AddressOf Me.OnSendOnlinePriceSurveyOperationCompleted
            End If
            ' Returns at once; the result arrives through the SendOnlinePriceSurveyCompleted event
            ' together with the userState given here.
            Me.InvokeAsync("SendOnlinePriceSurvey", New Object() {vendors}, Me.SendOnlinePriceSurveyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs in the caller's captured context once the survey request finishes, successfully or
        ''' not.
        ''' </summary>
        Private Sub OnSendOnlinePriceSurveyOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is subscribed to SendOnlinePriceSurveyCompleted.
            If (Not (Me.SendOnlinePriceSurveyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework arguments in the operation-specific event args so handlers
                ' receive a typed result alongside the error, cancel flag and user state.
                RaiseEvent SendOnlinePriceSurveyCompleted(Me, New SendOnlinePriceSurveyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendOnlineApplication", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SendOnlineApplication(ByVal additionalquestions As String, ByVal vendors As String) As String
            ' Both arguments travel in declaration order, {additionalquestions, vendors}. Because
            ' the parameter style is Wrapped, each becomes a child element named after its
            ' parameter, so renaming either parameter changes the request the service receives.
            Dim results() As Object = Me.Invoke("SendOnlineApplication", New Object() {additionalquestions, vendors})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendOnlineApplication(ByVal additionalquestions As String, ByVal vendors As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must build the array in the same order as the blocking call, or the values land in
            ' the wrong request elements.
            Return Me.BeginInvoke("SendOnlineApplication", New Object() {additionalquestions, vendors}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendOnlineApplication(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the application request completes and rethrows its error, if any;
            ' element 0 is the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendOnlineApplicationAsync(ByVal additionalquestions As String, ByVal vendors As String)
            ' Convenience overload that forwards with a Nothing user state.
            Me.SendOnlineApplicationAsync(additionalquestions, vendors, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendOnlineApplicationAsync(ByVal additionalquestions As String, ByVal vendors As String, ByVal userState As Object)
            ' Creates the completion delegate only once per proxy; later calls reuse the stored
            ' field.
            If (Me.SendOnlineApplicationOperationCompleted Is Nothing) Then
                Me.SendOnlineApplicationOperationCompleted = AddressOf Me.OnSendOnlineApplicationOperationCompleted
            End If
            ' The two-element array must match the parameter order of SendOnlineApplication, since
            ' the base class maps it by position.
            Me.InvokeAsync("SendOnlineApplication", New Object() {additionalquestions, vendors}, Me.SendOnlineApplicationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the application request; it runs only after InvokeAsync has
        ''' finished the call.
        ''' </summary>
        Private Sub OnSendOnlineApplicationOperationCompleted(ByVal arg As Object)
            ' Returns without doing anything when no SendOnlineApplicationCompleted handler is
            ' attached.
            If (Not (Me.SendOnlineApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on unchanged; on failure Error is set and handlers should not
                ' rely on the result.
                RaiseEvent SendOnlineApplicationCompleted(Me, New SendOnlineApplicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendInvitationToApplyOnline", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SendInvitationToApplyOnline(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer) As String
            ' The four values are sent in declaration order. For example, arguments ("V1", "Shop",
            ' e, 7) become the array {"V1", "Shop", e, 7}, where the Integer 7 is boxed and
            ' serialized as an integer element and the others as strings.
            Dim results() As Object = Me.Invoke("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendInvitationToApplyOnline(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same four-element order as the blocking call; swapping two String
            ' arguments would compile but send the values under the wrong element names.
            Return Me.BeginInvoke("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendInvitationToApplyOnline(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the invitation call to end and returns element 0 as a String, rethrowing
            ' any fault from the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendInvitationToApplyOnlineAsync(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer)
            ' Forwards all four arguments with a Nothing user state.
            Me.SendInvitationToApplyOnlineAsync(vendorid, tradename, vendoremailaddr, applicationid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendInvitationToApplyOnlineAsync(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer, ByVal userState As Object)
            ' The completion delegate is stored on first use so later invitation calls reuse it.
            If (Me.SendInvitationToApplyOnlineOperationCompleted Is Nothing) Then
                Me.SendInvitationToApplyOnlineOperationCompleted = AddressOf Me.OnSendInvitationToApplyOnlineOperationCompleted
            End If
            ' Returns at once; the outcome arrives later through
            ' SendInvitationToApplyOnlineCompleted.
            Me.InvokeAsync("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid}, Me.SendInvitationToApplyOnlineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished invitation call in the context captured when InvokeAsync was
        ''' called.
        ''' </summary>
        Private Sub OnSendInvitationToApplyOnlineOperationCompleted(ByVal arg As Object)
            ' Avoids the cast and allocation below when no handler is subscribed.
            If (Not (Me.SendInvitationToApplyOnlineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed completion event with the framework's results, error, cancel
                ' flag and user state.
                RaiseEvent SendInvitationToApplyOnlineCompleted(Me, New SendInvitationToApplyOnlineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlineApplicationResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveOnlineApplicationResponses(ByVal responses As String) As String
            ' Sends the responses string as a single wrapped parameter and blocks for the reply; a
            ' service fault is thrown as a SoapException.
            Dim results() As Object = Me.Invoke("SaveOnlineApplicationResponses", New Object() {responses})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOnlineApplicationResponses(ByVal responses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of SaveOnlineApplicationResponses; keep the returned IAsyncResult
            ' to finish it.
            Return Me.BeginInvoke("SaveOnlineApplicationResponses", New Object() {responses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOnlineApplicationResponses(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the call begun by BeginSaveOnlineApplicationResponses and returns the
            ' service's string, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineApplicationResponsesAsync(ByVal responses As String)
            ' Forwards with a Nothing user state.
            Me.SaveOnlineApplicationResponsesAsync(responses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineApplicationResponsesAsync(ByVal responses As String, ByVal userState As Object)
            ' Lazily creates the callback delegate the first time this operation runs
            ' asynchronously.
            If (Me.SaveOnlineApplicationResponsesOperationCompleted Is Nothing) Then
                Me.SaveOnlineApplicationResponsesOperationCompleted = AddressOf Me.OnSaveOnlineApplicationResponsesOperationCompleted
            End If
            ' The result is delivered through SaveOnlineApplicationResponsesCompleted along with
            ' the given userState.
            Me.InvokeAsync("SaveOnlineApplicationResponses", New Object() {responses}, Me.SaveOnlineApplicationResponsesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for saving application responses.
        ''' </summary>
        Private Sub OnSaveOnlineApplicationResponsesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and nothing allocated, while the event has no subscribers.
            If (Not (Me.SaveOnlineApplicationResponsesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four framework values into the typed event arguments.
                RaiseEvent SaveOnlineApplicationResponsesCompleted(Me, New SaveOnlineApplicationResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorSanctionPointsListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorSanctionPointsListItems() As Object
            ' New Object(-1) {} has upper bound -1 and so holds zero elements, matching an
            ' operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetVendorSanctionPointsListItems", New Object(-1) {})
            ' Returned without a cast because the method is declared As Object; the runtime type
            ' is whatever the XML serializer produced for the response element, so callers must
            ' inspect it before use.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorSanctionPointsListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Also sends an empty argument array, since the operation has no parameters.
            Return Me.BeginInvoke("GetVendorSanctionPointsListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorSanctionPointsListItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as a raw Object, just as the blocking form does.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorSanctionPointsListItemsAsync()
            ' Forwards with a Nothing user state.
            Me.GetVendorSanctionPointsListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorSanctionPointsListItemsAsync(ByVal userState As Object)
            ' Creates the callback delegate once and keeps it in the field for later calls.
            If (Me.GetVendorSanctionPointsListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorSanctionPointsListItemsOperationCompleted = AddressOf Me.OnGetVendorSanctionPointsListItemsOperationCompleted
            End If
            ' Sends an empty argument array; the untyped result comes back through
            ' GetVendorSanctionPointsListItemsCompleted.
            Me.InvokeAsync("GetVendorSanctionPointsListItems", New Object(-1) {}, Me.GetVendorSanctionPointsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for the sanction-points request.
        ''' </summary>
        Private Sub OnGetVendorSanctionPointsListItemsOperationCompleted(ByVal arg As Object)
            ' Skips the work below when no handler is attached.
            If (Not (Me.GetVendorSanctionPointsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the framework results to the typed event args, which carry the untyped
                ' Object result.
                RaiseEvent GetVendorSanctionPointsListItemsCompleted(Me, New GetVendorSanctionPointsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVoucherBatch(ByVal VoucherBatchId As Integer) As String
            ' For example, GetVoucherBatch(42) sends the array {42}; the batch comes back as the
            ' String in element 0.
            Dim results() As Object = Me.Invoke("GetVoucherBatch", New Object() {VoucherBatchId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVoucherBatch(ByVal VoucherBatchId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The batch id is boxed into a one-element array, the same as in the blocking call.
            Return Me.BeginInvoke("GetVoucherBatch", New Object() {VoucherBatchId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVoucherBatch(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to a String after EndInvoke has rethrown any error from the call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVoucherBatchAsync(ByVal VoucherBatchId As Integer)
            ' Forwards with a Nothing user state.
            Me.GetVoucherBatchAsync(VoucherBatchId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVoucherBatchAsync(ByVal VoucherBatchId As Integer, ByVal userState As Object)
            ' The callback delegate is created on first use only.
            If (Me.GetVoucherBatchOperationCompleted Is Nothing) Then
                Me.GetVoucherBatchOperationCompleted = AddressOf Me.OnGetVoucherBatchOperationCompleted
            End If
            ' Returns at once; the batch string arrives through GetVoucherBatchCompleted.
            Me.InvokeAsync("GetVoucherBatch", New Object() {VoucherBatchId}, Me.GetVoucherBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for fetching a voucher batch.
        ''' </summary>
        Private Sub OnGetVoucherBatchOperationCompleted(ByVal arg As Object)
            ' Does nothing while no GetVoucherBatchCompleted handler is attached.
            If (Not (Me.GetVoucherBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and user state into the typed event
                ' arguments.
                RaiseEvent GetVoucherBatchCompleted(Me, New GetVoucherBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveVoucherBatch(ByVal voucherBatchXml As String) As String
            ' Sends voucherBatchXml as one string parameter, so the XML travels as escaped text
            ' inside its element, and returns the service's reply string.
            Dim results() As Object = Me.Invoke("SaveVoucherBatch", New Object() {voucherBatchXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVoucherBatch(ByVal voucherBatchXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element array as the blocking save.
            Return Me.BeginInvoke("SaveVoucherBatch", New Object() {voucherBatchXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVoucherBatch(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply of the save started by BeginSaveVoucherBatch, or rethrows its
            ' error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVoucherBatchAsync(ByVal voucherBatchXml As String)
            ' Forwards with a Nothing user state.
            Me.SaveVoucherBatchAsync(voucherBatchXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVoucherBatchAsync(ByVal voucherBatchXml As String, ByVal userState As Object)
            ' Lazily creates and stores the completion delegate.
            If (Me.SaveVoucherBatchOperationCompleted Is Nothing) Then
                Me.SaveVoucherBatchOperationCompleted = AddressOf Me.OnSaveVoucherBatchOperationCompleted
            End If
            ' The reply string arrives through SaveVoucherBatchCompleted.
            Me.InvokeAsync("SaveVoucherBatch", New Object() {voucherBatchXml}, Me.SaveVoucherBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for saving a voucher batch.
        ''' </summary>
        Private Sub OnSaveVoucherBatchOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when there are no subscribers.
            If (Not (Me.SaveVoucherBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework outcome in the operation's typed event args.
                RaiseEvent SaveVoucherBatchCompleted(Me, New SaveVoucherBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVoucherReconciliation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVoucherReconciliation(ByVal VoucherReconciliationID As Integer) As String
            ' For example, GetVoucherReconciliation(5) sends {5} and returns the String in element
            ' 0.
            Dim results() As Object = Me.Invoke("GetVoucherReconciliation", New Object() {VoucherReconciliationID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVoucherReconciliation(ByVal VoucherReconciliationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The id is boxed into a one-element array, matching the blocking call.
            Return Me.BeginInvoke("GetVoucherReconciliation", New Object() {VoucherReconciliationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVoucherReconciliation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to a String once EndInvoke has finished the call or rethrown its
            ' error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVoucherReconciliationAsync(ByVal VoucherReconciliationID As Integer)
            ' Forwards with a Nothing user state.
            Me.GetVoucherReconciliationAsync(VoucherReconciliationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVoucherReconciliationAsync(ByVal VoucherReconciliationID As Integer, ByVal userState As Object)
            ' The callback delegate is created the first time and reused afterwards.
            If (Me.GetVoucherReconciliationOperationCompleted Is Nothing) Then
                Me.GetVoucherReconciliationOperationCompleted = AddressOf Me.OnGetVoucherReconciliationOperationCompleted
            End If
            ' Returns at once; the result arrives through GetVoucherReconciliationCompleted.
            Me.InvokeAsync("GetVoucherReconciliation", New Object() {VoucherReconciliationID}, Me.GetVoucherReconciliationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for the reconciliation lookup.
        ''' </summary>
        Private Sub OnGetVoucherReconciliationOperationCompleted(ByVal arg As Object)
            ' Nothing happens unless a handler is attached.
            If (Not (Me.GetVoucherReconciliationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event args from the framework's results, error, cancel flag and
                ' user state.
                RaiseEvent GetVoucherReconciliationCompleted(Me, New GetVoucherReconciliationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVoucherFromBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub DeleteVoucherFromBatch(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer)
            ' Declared as a Sub, so the array returned by Invoke is ignored and success shows only
            ' as the absence of an exception. The order {VoucherBatchID, VoucherReconciliationID}
            ' matters: both are Integers, so a swap would compile yet send each id as the other.
            Me.Invoke("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteVoucherFromBatch(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the batch id first and the reconciliation id second, as in the blocking call.
            Return Me.BeginInvoke("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteVoucherFromBatch(ByVal asyncResult As System.IAsyncResult)
            ' There is no value to return, but EndInvoke must still be called to wait for
            ' completion and to rethrow any fault.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteVoucherFromBatchAsync(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer)
            ' Forwards both ids with a Nothing user state.
            Me.DeleteVoucherFromBatchAsync(VoucherBatchID, VoucherReconciliationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteVoucherFromBatchAsync(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once per proxy.
            If (Me.DeleteVoucherFromBatchOperationCompleted Is Nothing) Then
                Me.DeleteVoucherFromBatchOperationCompleted = AddressOf Me.OnDeleteVoucherFromBatchOperationCompleted
            End If
            ' Completion is reported through DeleteVoucherFromBatchCompleted, which carries no
            ' result.
            Me.InvokeAsync("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID}, Me.DeleteVoucherFromBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for removing a voucher from a batch.
        ''' </summary>
        Private Sub OnDeleteVoucherFromBatchOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is subscribed.
            If (Not (Me.DeleteVoucherFromBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns nothing, so plain AsyncCompletedEventArgs carries only the
                ' error, cancel flag and user state, and Results is not used.
                RaiseEvent DeleteVoucherFromBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CloseVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub CloseVoucherBatch(ByVal VoucherBatchID As Integer)
            ' One-way in effect: the Invoke result is discarded, and a fault from the service is
            ' thrown as an exception.
            Me.Invoke("CloseVoucherBatch", New Object() {VoucherBatchID})
        End Sub
        
        '''<remarks/>
        Public Function BeginCloseVoucherBatch(ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts closing the batch without blocking; pass the returned IAsyncResult to
            ' EndCloseVoucherBatch.
            Return Me.BeginInvoke("CloseVoucherBatch", New Object() {VoucherBatchID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndCloseVoucherBatch(ByVal asyncResult As System.IAsyncResult)
            ' Must still be called to wait for the close to finish and to surface any error, even
            ' though nothing is returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CloseVoucherBatchAsync(ByVal VoucherBatchID As Integer)
            ' Forwards with a Nothing user state.
            Me.CloseVoucherBatchAsync(VoucherBatchID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CloseVoucherBatchAsync(ByVal VoucherBatchID As Integer, ByVal userState As Object)
            ' Stores the completion delegate on first use.
            If (Me.CloseVoucherBatchOperationCompleted Is Nothing) Then
                Me.CloseVoucherBatchOperationCompleted = AddressOf Me.OnCloseVoucherBatchOperationCompleted
            End If
            ' Completion is signalled through CloseVoucherBatchCompleted.
            Me.InvokeAsync("CloseVoucherBatch", New Object() {VoucherBatchID}, Me.CloseVoucherBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for closing a voucher batch.
        ''' </summary>
        Private Sub OnCloseVoucherBatchOperationCompleted(ByVal arg As Object)
            ' Does nothing while the event has no handlers.
            If (Not (Me.CloseVoucherBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because closing a batch returns no value.
                RaiseEvent CloseVoucherBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
