' A SOAP client proxy for the ParticipantServices web service, built on the SoapHttpClientProtocol
' base class. Each operation here has a blocking method that passes the operation name and an
' ordered argument array to Invoke. Every operation except DeletePostpartumInfant also has a
' Begin/End pair over an IAsyncResult and an ...Async method that queues the call through
' InvokeAsync. That async path stores its completion delegate in a per-operation field on first
' use, and later hands the result to an On...OperationCompleted handler, which raises the matching
' ...Completed event. Every operation here uses wrapped, literal document-style messages and
' carries CompressionSoapExtensionAttribute.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Imports WIC.ServiceAgents.SoapExtensions

Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion handler for the GetLowestUnservedPriority async call. The base class passes
        ''' it an InvokeCompletedEventArgs typed as Object and runs it on the synchronization
        ''' context captured when the call was queued, such as a UI thread.
        ''' </summary>
        Private Sub OnGetLowestUnservedPriorityOperationCompleted(ByVal arg As Object)
            ' VB generates the GetLowestUnservedPriorityCompletedEvent field to hold the event's
            ' handlers. Testing it skips building event args when nobody listens; RaiseEvent would
            ' do nothing in that case anyway.
            If (Not (Me.GetLowestUnservedPriorityCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its callback an InvokeCompletedEventArgs;
                ' any other argument type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass into the typed args unchanged. A
                ' failed or cancelled call still raises the event, with Error or Cancelled set
                ' instead of a usable result.
                RaiseEvent GetLowestUnservedPriorityCompleted(Me, New GetLowestUnservedPriorityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdIdChanges", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function GetHouseholdIdChanges(ByVal stateWicId As String) As String
            ' Invoke finds this method's SOAP attributes by the name string, so
            ' "GetHouseholdIdChanges" must match the method name exactly. A SOAP fault from the
            ' server surfaces here as a thrown SoapException, not as a returned value.
            Dim results() As Object = Me.Invoke("GetHouseholdIdChanges", New Object() {stateWicId})
            ' Element 0 of the array holds the deserialized return value. A nil result element
            ' comes back as Nothing, and CType passes Nothing through as a Nothing string.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetHouseholdIdChanges(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request as GetHouseholdIdChanges but returns at once. The callback
            ' runs once the response is in, and asyncState rides on the returned IAsyncResult so
            ' the callback can recover caller context.
            Return Me.BeginInvoke("GetHouseholdIdChanges", New Object() {stateWicId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetHouseholdIdChanges(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished yet, then rethrows any fault or
            ' transport error from it. The IAsyncResult must be the one BeginGetHouseholdIdChanges
            ' returned on this same proxy instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetHouseholdIdChangesAsync(ByVal stateWicId As String)
            ' Passing Nothing as userState leaves no key by which CancelAsync could single out
            ' this call later.
            Me.GetHouseholdIdChangesAsync(stateWicId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetHouseholdIdChangesAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The delegate is built once and then kept in the field, so every later call reuses
            ' the same SendOrPostCallback instead of allocating a new one.
            If (Me.GetHouseholdIdChangesOperationCompleted Is Nothing) Then
                Me.GetHouseholdIdChangesOperationCompleted = AddressOf Me.OnGetHouseholdIdChangesOperationCompleted
            End If
            ' InvokeAsync returns before any network work is done. A non-Nothing userState must
            ' differ from those of this proxy's other pending calls, because the base class tracks
            ' outstanding operations by that object.
            Me.InvokeAsync("GetHouseholdIdChanges", New Object() {stateWicId}, Me.GetHouseholdIdChangesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the finished GetHouseholdIdChanges call and turns the base class's untyped
        ''' arguments into the typed completed-event arguments.
        ''' </summary>
        Private Sub OnGetHouseholdIdChangesOperationCompleted(ByVal arg As Object)
            ' Skips creating the event args when no handler is attached to
            ' GetHouseholdIdChangesCompleted.
            If (Not (Me.GetHouseholdIdChangesCompletedEvent) Is Nothing) Then
                ' InvokeAsync always supplies an InvokeCompletedEventArgs, so the cast matches
                ' what the base class sends.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires for success, failure and cancellation alike. A handler should
                ' inspect Error and Cancelled before reading the result.
                RaiseEvent GetHouseholdIdChangesCompleted(Me, New GetHouseholdIdChangesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetExistingHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetExistingHouseholds(ByVal householdId As String, ByVal address As String) As String
            ' Arguments go in parameter order, householdId then address. They are serialized as
            ' two child elements of a wrapper element named GetExistingHouseholds in the request
            ' namespace. Swapping them in the array would swap them on the wire without any error.
            Dim results() As Object = Me.Invoke("GetExistingHouseholds", New Object() {householdId, address})
            ' Returns the service's string unchanged. The client does no parsing, so any structure
            ' in it is for the caller to interpret.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetExistingHouseholds(ByVal householdId As String, ByVal address As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-argument request as GetExistingHouseholds without blocking. The array order
            ' here must stay in step with the synchronous form.
            Return Me.BeginInvoke("GetExistingHouseholds", New Object() {householdId, address}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetExistingHouseholds(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows, at this point, any exception the request hit, then yields element 0 as the
            ' string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetExistingHouseholdsAsync(ByVal householdId As String, ByVal address As String)
            ' Delegates to the userState overload with Nothing, so calls made this way cannot be
            ' cancelled individually.
            Me.GetExistingHouseholdsAsync(householdId, address, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetExistingHouseholdsAsync(ByVal householdId As String, ByVal address As String, ByVal userState As Object)
            ' Lazily wires OnGetExistingHouseholdsOperationCompleted the first time any caller
            ' starts this operation asynchronously.
            If (Me.GetExistingHouseholdsOperationCompleted Is Nothing) Then
                Me.GetExistingHouseholdsOperationCompleted = AddressOf Me.OnGetExistingHouseholdsOperationCompleted
            End If
            ' The completion delegate is shared by all calls of this operation. UserState is what
            ' separates one pending call's event from another's.
            Me.InvokeAsync("GetExistingHouseholds", New Object() {householdId, address}, Me.GetExistingHouseholdsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when a queued GetExistingHouseholds call ends, on the context captured at
        ''' InvokeAsync time.
        ''' </summary>
        Private Sub OnGetExistingHouseholdsOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing to do, so the method falls through without allocating.
            If (Not (Me.GetExistingHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in GetExistingHouseholdsCompletedEventArgs; the wrapped
                ' result is valid only if Error is Nothing and Cancelled is False.
                RaiseEvent GetExistingHouseholdsCompleted(Me, New GetExistingHouseholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetTerminationNoticeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String) As String
            ' fromDate and toDate are plain strings, so the proxy does no date parsing or range
            ' check. A toDate earlier than fromDate is sent exactly as given, and the service
            ' decides what it means.
            Dim results() As Object = Me.Invoke("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId})
            ' The first result element is the list data as one string.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same three-element argument array as the synchronous
            ' call; keep both arrays in the same order if the signature changes.
            Return Me.BeginInvoke("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetTerminationNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetTerminationNoticeListItems. Errors from
            ' the call are thrown here, not in the callback passed to Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetTerminationNoticeListItemsAsync(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String)
            ' Convenience overload without a userState.
            Me.GetTerminationNoticeListItemsAsync(fromDate, toDate, certificationId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetTerminationNoticeListItemsAsync(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String, ByVal userState As Object)
            ' Creates the shared completion delegate only once per proxy instance.
            If (Me.GetTerminationNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetTerminationNoticeListItemsOperationCompleted = AddressOf Me.OnGetTerminationNoticeListItemsOperationCompleted
            End If
            ' Queues the three arguments in the same order as the synchronous call. Any failure is
            ' delivered later through the completed event's Error rather than thrown here.
            Me.InvokeAsync("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId}, Me.GetTerminationNoticeListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Typed dispatch point for finished GetTerminationNoticeListItems calls.
        ''' </summary>
        Private Sub OnGetTerminationNoticeListItemsOperationCompleted(ByVal arg As Object)
            ' Checks the VB-generated event field so that args are built only when a handler
            ' exists.
            If (Not (Me.GetTerminationNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState travel with the results, so one handler can tell
                ' overlapping calls apart by UserState.
                RaiseEvent GetTerminationNoticeListItemsCompleted(Me, New GetTerminationNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHouseholdChange", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function SaveHouseholdChange(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String) As String
            ' Blocks until the server has finished processing the change. The three arguments are
            ' sent as stateWicId, household, reasonCode, in that order.
            Dim results() As Object = Me.Invoke("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode})
            ' Returns whatever string the service sends back for the save.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveHouseholdChange(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without waiting. The request is sent as soon as the base class can,
            ' whether or not EndSaveHouseholdChange is ever called.
            Return Me.BeginInvoke("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveHouseholdChange(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the save's string result, or rethrows the error the save raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveHouseholdChangeAsync(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String)
            ' Forwards with a Nothing userState.
            Me.SaveHouseholdChangeAsync(stateWicId, household, reasonCode, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveHouseholdChangeAsync(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String, ByVal userState As Object)
            ' Reuses the stored delegate on every later save after the first.
            If (Me.SaveHouseholdChangeOperationCompleted Is Nothing) Then
                Me.SaveHouseholdChangeOperationCompleted = AddressOf Me.OnSaveHouseholdChangeOperationCompleted
            End If
            ' If one userState object is reused while an earlier save with it is still pending,
            ' the base class rejects the new call instead of queuing it.
            Me.InvokeAsync("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode}, Me.SaveHouseholdChangeOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion path for asynchronous saves of household changes.
        ''' </summary>
        Private Sub OnSaveHouseholdChangeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHouseholdChangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised even when the save failed, so handlers must check Error before trusting
                ' the result.
                RaiseEvent SaveHouseholdChangeCompleted(Me, New SaveHouseholdChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveChild", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveChild(ByVal childXml As String) As String
            ' childXml travels as one string element, so its markup is escaped as text inside the
            ' SOAP body rather than embedded as XML nodes.
            Dim results() As Object = Me.Invoke("SaveChild", New Object() {childXml})
            ' Returns the service's reply string for the saved child record.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveChild(ByVal childXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveChild with the same single-string payload.
            Return Me.BeginInvoke("SaveChild", New Object() {childXml}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveChild(ByVal asyncResult As System.IAsyncResult) As String
            ' Yields the reply string, or rethrows the error raised during SaveChild.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveChildAsync(ByVal childXml As String)
            ' Passes Nothing as userState, so the call cannot be cancelled individually.
            Me.SaveChildAsync(childXml, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveChildAsync(ByVal childXml As String, ByVal userState As Object)
            ' The field keeps one delegate for all SaveChild async calls made on this proxy.
            If (Me.SaveChildOperationCompleted Is Nothing) Then
                Me.SaveChildOperationCompleted = AddressOf Me.OnSaveChildOperationCompleted
            End If
            ' Returns at once; the outcome arrives only through SaveChildCompleted.
            Me.InvokeAsync("SaveChild", New Object() {childXml}, Me.SaveChildOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the base class callback for SaveChild into the typed SaveChildCompleted event.
        ''' </summary>
        Private Sub OnSaveChildOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveChildCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the same four values as the untyped ones, with nothing
                ' filtered out.
                RaiseEvent SaveChildCompleted(Me, New SaveChildCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveSignatureListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function SaveSignatureListItems(ByVal signatureListItemsXml As String) As String
            ' The whole list goes as a single XML string argument, so one call saves every item in
            ' it.
            Dim results() As Object = Me.Invoke("SaveSignatureListItems", New Object() {signatureListItemsXml})
            ' Element 0 is the service's reply for the batch.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveSignatureListItems(ByVal signatureListItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same batch save, started without blocking.
            Return Me.BeginInvoke("SaveSignatureListItems", New Object() {signatureListItemsXml}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveSignatureListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the batch call started by BeginSaveSignatureListItems and rethrows its
            ' failure if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveSignatureListItemsAsync(ByVal signatureListItemsXml As String)
            ' userState defaults to Nothing.
            Me.SaveSignatureListItemsAsync(signatureListItemsXml, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveSignatureListItemsAsync(ByVal signatureListItemsXml As String, ByVal userState As Object)
            ' First use stores the completion delegate; later calls reuse it.
            If (Me.SaveSignatureListItemsOperationCompleted Is Nothing) Then
                Me.SaveSignatureListItemsOperationCompleted = AddressOf Me.OnSaveSignatureListItemsOperationCompleted
            End If
            ' The list XML is queued unchanged; any error surfaces in the completed event.
            Me.InvokeAsync("SaveSignatureListItems", New Object() {signatureListItemsXml}, Me.SaveSignatureListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Dispatches finished SaveSignatureListItems calls to subscribers.
        ''' </summary>
        Private Sub OnSaveSignatureListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSignatureListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the reply via the typed args only if the call neither failed nor
                ' was cancelled.
                RaiseEvent SaveSignatureListItemsCompleted(Me, New SaveSignatureListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumInfants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function GetPostpartumInfants(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String) As String
            ' postpartumId is boxed into the Object array and serialized as an integer element;
            ' for example, 42 is sent as the text 42 inside a postpartumId element. The two string
            ' IDs follow in parameter order.
            Dim results() As Object = Me.Invoke("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID})
            ' The first result element is returned as the string result.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetPostpartumInfants(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer is boxed here too; the argument order must match the synchronous call.
            Return Me.BeginInvoke("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetPostpartumInfants(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string element as the blocking form, or throws the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetPostpartumInfantsAsync(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String)
            ' Forwards all three arguments with a Nothing userState.
            Me.GetPostpartumInfantsAsync(postpartumId, momsStateWICID, kidsStateWICID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetPostpartumInfantsAsync(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String, ByVal userState As Object)
            ' Creates the completion delegate on first asynchronous use.
            If (Me.GetPostpartumInfantsOperationCompleted Is Nothing) Then
                Me.GetPostpartumInfantsOperationCompleted = AddressOf Me.OnGetPostpartumInfantsOperationCompleted
            End If
            ' Queues the call; the result arrives via GetPostpartumInfantsCompleted.
            Me.InvokeAsync("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID}, Me.GetPostpartumInfantsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Typed completion for GetPostpartumInfants.
        ''' </summary>
        Private Sub OnGetPostpartumInfantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumInfantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Success, error and cancellation all reach the handler through these args.
                RaiseEvent GetPostpartumInfantsCompleted(Me, New GetPostpartumInfantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaximumPriorityCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function GetMaximumPriorityCode(ByVal wicStatusCode As String) As String
            ' Sends the single status code and blocks until the service returns the priority code
            ' as a string.
            Dim results() As Object = Me.Invoke("GetMaximumPriorityCode", New Object() {wicStatusCode})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetMaximumPriorityCode(ByVal wicStatusCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same lookup.
            Return Me.BeginInvoke("GetMaximumPriorityCode", New Object() {wicStatusCode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetMaximumPriorityCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the lookup and returns element 0 as the priority code.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetMaximumPriorityCodeAsync(ByVal wicStatusCode As String)
            ' Forwards to the userState overload with Nothing.
            Me.GetMaximumPriorityCodeAsync(wicStatusCode, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetMaximumPriorityCodeAsync(ByVal wicStatusCode As String, ByVal userState As Object)
            ' Lazily assigns the completion delegate.
            If (Me.GetMaximumPriorityCodeOperationCompleted Is Nothing) Then
                Me.GetMaximumPriorityCodeOperationCompleted = AddressOf Me.OnGetMaximumPriorityCodeOperationCompleted
            End If
            ' The one-element array mirrors the synchronous call's argument.
            Me.InvokeAsync("GetMaximumPriorityCode", New Object() {wicStatusCode}, Me.GetMaximumPriorityCodeOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives finished GetMaximumPriorityCode calls.
        ''' </summary>
        Private Sub OnGetMaximumPriorityCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaximumPriorityCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with all base values copied over.
                RaiseEvent GetMaximumPriorityCodeCompleted(Me, New GetMaximumPriorityCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationNoticeItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetCertificationNoticeItems(ByVal stateWicId As String) As String
            ' A single stateWicId element is the whole request.
            Dim results() As Object = Me.Invoke("GetCertificationNoticeItems", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetCertificationNoticeItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking version with the same single argument.
            Return Me.BeginInvoke("GetCertificationNoticeItems", New Object() {stateWicId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetCertificationNoticeItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the notice items string, or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetCertificationNoticeItemsAsync(ByVal stateWicId As String)
            ' Passes Nothing as userState.
            Me.GetCertificationNoticeItemsAsync(stateWicId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetCertificationNoticeItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' One delegate per proxy, made on first use.
            If (Me.GetCertificationNoticeItemsOperationCompleted Is Nothing) Then
                Me.GetCertificationNoticeItemsOperationCompleted = AddressOf Me.OnGetCertificationNoticeItemsOperationCompleted
            End If
            ' Returns at once; results come back through GetCertificationNoticeItemsCompleted.
            Me.InvokeAsync("GetCertificationNoticeItems", New Object() {stateWicId}, Me.GetCertificationNoticeItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Typed completion for GetCertificationNoticeItems.
        ''' </summary>
        Private Sub OnGetCertificationNoticeItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationNoticeItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled first.
                RaiseEvent GetCertificationNoticeItemsCompleted(Me, New GetCertificationNoticeItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibilityNotices", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
         <CompressionSoapExtensionAttribute()> _
        Public Function GetIneligibilityNotices(ByVal stateWicId As String) As String
            ' Blocks for the notices tied to one stateWicId.
            Dim results() As Object = Me.Invoke("GetIneligibilityNotices", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetIneligibilityNotices(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same request without waiting.
            Return Me.BeginInvoke("GetIneligibilityNotices", New Object() {stateWicId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetIneligibilityNotices(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes it and returns element 0 as the notices string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetIneligibilityNoticesAsync(ByVal stateWicId As String)
            ' Forwards with a Nothing userState.
            Me.GetIneligibilityNoticesAsync(stateWicId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetIneligibilityNoticesAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.GetIneligibilityNoticesOperationCompleted Is Nothing) Then
                Me.GetIneligibilityNoticesOperationCompleted = AddressOf Me.OnGetIneligibilityNoticesOperationCompleted
            End If
            ' Queues the request for GetIneligibilityNotices.
            Me.InvokeAsync("GetIneligibilityNotices", New Object() {stateWicId}, Me.GetIneligibilityNoticesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Typed completion for GetIneligibilityNotices.
        ''' </summary>
        Private Sub OnGetIneligibilityNoticesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIneligibilityNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for every outcome, with the same four values as the base args.
                RaiseEvent GetIneligibilityNoticesCompleted(Me, New GetIneligibilityNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePostpartumInfant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DeletePostpartumInfant(ByVal postPartumInfantXML As String)
            ' The array Invoke returns is discarded, so success is known only by Invoke returning
            ' without throwing; a server fault is raised here as a SoapException.
            Me.Invoke("DeletePostpartumInfant", New Object() {postPartumInfantXML})
        End Sub

    End Class

End Namespace
