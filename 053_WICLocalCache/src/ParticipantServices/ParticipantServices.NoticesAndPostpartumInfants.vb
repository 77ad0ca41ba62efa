' Wraps remote SOAP operations of a participant web service so that callers can run each one in
' three ways: a blocking call that returns the server's reply, a Begin/End pair for IAsyncResult
' callers, and an Async method that reports back through a Completed event. All three paths pass
' an operation name and an ordered object array to the SoapHttpClientProtocol base class. The base
' class serializes the array as document/literal wrapped XML and parses the reply into an object
' array whose first slot holds the return value. Each Async method stores a SendOrPostCallback in
' a per-operation field on first use and then reuses it. The base class calls that delegate when
' the reply arrives, and the matching private handler turns the outcome into typed event
' arguments. Most operations exchange plain strings, so any parsing of the payloads is left to the
' caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the call without blocking and returns the IAsyncResult that must later be passed
        ''' to EndGetTerminationNoticeListItems. The callback runs when the reply arrives, and
        ''' asyncState comes back unchanged through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class looks up the SOAP metadata for the call by this operation name, so
            ' the string must match the attributed synchronous method of this class. The arguments
            ' travel in array order, so swapping fromDate and toDate here would query a different
            ' range without any error.
            Return Me.BeginInvoke("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetTerminationNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any SOAP fault or
            ' transport error. Failures therefore surface here, not in
            ' BeginGetTerminationNoticeListItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the deserialized return value. With Option Strict Off the cast is
            ' explicit anyway, and a null string from the server passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The base class tracks pending calls by userState, so
        ''' overlapping calls made through this overload cannot be told apart by a Completed handler
        ''' or by CancelAsync.
        ''' </summary>
        Public Overloads Sub GetTerminationNoticeListItemsAsync(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String)
            Me.GetTerminationNoticeListItemsAsync(fromDate, toDate, certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetTerminationNoticeListItemsAsync(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String, ByVal userState As Object)
            ' The delegate is created on the first call and cached in this field, so later calls
            ' reuse the same callback instead of allocating a new one.
            If (Me.GetTerminationNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetTerminationNoticeListItemsOperationCompleted = AddressOf Me.OnGetTerminationNoticeListItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, a fault or a cancellation comes back,
            ' the base class calls the cached delegate with an InvokeCompletedEventArgs, on the
            ' synchronization context that was current when this method ran, such as a UI thread.
            Me.InvokeAsync("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId}, Me.GetTerminationNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion data typed as Object, which the SendOrPostCallback signature
        ''' requires, and turns it into the event's typed arguments.
        ''' </summary>
        Private Sub OnGetTerminationNoticeListItemsOperationCompleted(ByVal arg As Object)
            ' GetTerminationNoticeListItemsCompletedEvent is the backing field Visual Basic
            ' creates for the GetTerminationNoticeListItemsCompleted event. Testing it skips
            ' building event arguments when no handler is attached.
            If (Not (Me.GetTerminationNoticeListItemsCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this type to its callback, so the cast matches calls started
                ' through GetTerminationNoticeListItemsAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded in that order. When Error
                ' is set or Cancelled is true, Results may hold no usable value, so handlers
                ' should check those two first.
                RaiseEvent GetTerminationNoticeListItemsCompleted(Me, New GetTerminationNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Marks a document/literal wrapped SOAP operation: the parameters become child elements of
        ''' a wrapper element named after the operation. The action and namespaces must match the
        ''' service contract, or the server will not match the request to its operation. The second
        ''' attribute attaches the SOAP extension tied to CompressionSoapExtensionAttribute to this
        ''' method's messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHouseholdChange", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function SaveHouseholdChange(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String) As String
            ' Blocks the calling thread until the reply arrives, and throws any SOAP fault or
            ' network error from here. For example, SaveHouseholdChange("A1", "h", "R") sends
            ' stateWicId "A1", household "h" and reasonCode "R" as elements in that order.
            Dim results() As Object = Me.Invoke("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request as SaveHouseholdChange but returns immediately. Each call must be
        ''' paired with one EndSaveHouseholdChange on the returned IAsyncResult to collect the reply
        ''' or the fault.
        ''' </summary>
        Public Function BeginSaveHouseholdChange(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode}, callback, asyncState)
        End Function
        
        Public Function EndSaveHouseholdChange(ByVal asyncResult As System.IAsyncResult) As String
            ' The same one-element result array as the blocking call, so slot 0 is again the
            ' server's string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the four-argument overload with no userState to identify the call.
        ''' </summary>
        Public Overloads Sub SaveHouseholdChangeAsync(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String)
            Me.SaveHouseholdChangeAsync(stateWicId, household, reasonCode, Nothing)
        End Sub
        
        Public Overloads Sub SaveHouseholdChangeAsync(ByVal stateWicId As String, ByVal household As String, ByVal reasonCode As String, ByVal userState As Object)
            ' Uses the same lazy, cache-once delegate setup as the other Async methods, so the
            ' field is written only when it is still Nothing.
            If (Me.SaveHouseholdChangeOperationCompleted Is Nothing) Then
                Me.SaveHouseholdChangeOperationCompleted = AddressOf Me.OnSaveHouseholdChangeOperationCompleted
            End If
            ' A new argument array is built for each call, so later changes to the caller's
            ' variables do not reach a call that is already in flight.
            Me.InvokeAsync("SaveHouseholdChange", New Object() {stateWicId, household, reasonCode}, Me.SaveHouseholdChangeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHouseholdChangeOperationCompleted(ByVal arg As Object)
            ' Returns without doing anything when no SaveHouseholdChangeCompleted handler is
            ' attached, so an unobserved failure is dropped silently.
            If (Not (Me.SaveHouseholdChangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context, so handlers attached from a UI thread can update
                ' controls directly.
                RaiseEvent SaveHouseholdChangeCompleted(Me, New SaveHouseholdChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument operation: childXml becomes the only child of the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveChild", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function SaveChild(ByVal childXml As String) As String
            ' Returns the server's string reply as received; the client does no parsing of
            ' childXml or of the result.
            Dim results() As Object = Me.Invoke("SaveChild", New Object() {childXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts SaveChild without blocking; asyncState is returned untouched through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginSaveChild(ByVal childXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveChild", New Object() {childXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveChild(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the server side of SaveChild, so callers of EndSaveChild
            ' need their own exception handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveChildAsync(ByVal childXml As String)
            Me.SaveChildAsync(childXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveChildAsync(ByVal childXml As String, ByVal userState As Object)
            ' The cached delegate points at OnSaveChildOperationCompleted, which wraps the outcome
            ' in SaveChildCompletedEventArgs.
            If (Me.SaveChildOperationCompleted Is Nothing) Then
                Me.SaveChildOperationCompleted = AddressOf Me.OnSaveChildOperationCompleted
            End If
            Me.InvokeAsync("SaveChild", New Object() {childXml}, Me.SaveChildOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveChildOperationCompleted(ByVal arg As Object)
            ' Skips creating event arguments when nothing is subscribed to SaveChildCompleted.
            If (Not (Me.SaveChildCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveChildCompleted(Me, New SaveChildCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends all signature list items as one string argument in a single request, rather than
        ''' one request per item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveSignatureListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function SaveSignatureListItems(ByVal signatureListItemsXml As String) As String
            ' The single argument goes out as the signatureListItemsXml element; the reply's first
            ' slot is the service's string answer.
            Dim results() As Object = Me.Invoke("SaveSignatureListItems", New Object() {signatureListItemsXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSignatureListItems(ByVal signatureListItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the same request; the reply is collected with
            ' EndSaveSignatureListItems.
            Return Me.BeginInvoke("SaveSignatureListItems", New Object() {signatureListItemsXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveSignatureListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSignatureListItemsAsync(ByVal signatureListItemsXml As String)
            Me.SaveSignatureListItemsAsync(signatureListItemsXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveSignatureListItemsAsync(ByVal signatureListItemsXml As String, ByVal userState As Object)
            ' The delegate is created on the first Async call, so the first call pays for the
            ' allocation.
            If (Me.SaveSignatureListItemsOperationCompleted Is Nothing) Then
                Me.SaveSignatureListItemsOperationCompleted = AddressOf Me.OnSaveSignatureListItemsOperationCompleted
            End If
            Me.InvokeAsync("SaveSignatureListItems", New Object() {signatureListItemsXml}, Me.SaveSignatureListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSignatureListItemsOperationCompleted(ByVal arg As Object)
            ' Skips creating event arguments when nothing is subscribed to
            ' SaveSignatureListItemsCompleted.
            If (Not (Me.SaveSignatureListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSignatureListItemsCompleted(Me, New SaveSignatureListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' postpartumId is an Integer, so the serializer writes it as a numeric element; the two ID
        ''' strings follow it in the order shown.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumInfants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetPostpartumInfants(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String) As String
            ' For example, GetPostpartumInfants(7, "M", "K") sends the array {7, "M", "K"}. Boxing
            ' the Integer into the Object array lets values of different types share one argument
            ' list.
            Dim results() As Object = Me.Invoke("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPostpartumInfants(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must stay identical to the blocking call, because the base class
            ' matches array positions to the parameters of the attributed method.
            Return Me.BeginInvoke("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID}, callback, asyncState)
        End Function
        
        Public Function EndGetPostpartumInfants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPostpartumInfantsAsync(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String)
            ' Passes Nothing as userState, so the Completed handler receives Nothing in UserState.
            Me.GetPostpartumInfantsAsync(postpartumId, momsStateWICID, kidsStateWICID, Nothing)
        End Sub
        
        Public Overloads Sub GetPostpartumInfantsAsync(ByVal postpartumId As Integer, ByVal momsStateWICID As String, ByVal kidsStateWICID As String, ByVal userState As Object)
            If (Me.GetPostpartumInfantsOperationCompleted Is Nothing) Then
                Me.GetPostpartumInfantsOperationCompleted = AddressOf Me.OnGetPostpartumInfantsOperationCompleted
            End If
            ' An Integer in the argument array is boxed here in the same way as in the blocking
            ' call.
            Me.InvokeAsync("GetPostpartumInfants", New Object() {postpartumId, momsStateWICID, kidsStateWICID}, Me.GetPostpartumInfantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPostpartumInfantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumInfantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetPostpartumInfantsCompletedEventArgs receives the raw Results array. Which
                ' slot it reads is decided inside that type.
                RaiseEvent GetPostpartumInfantsCompleted(Me, New GetPostpartumInfantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument lookup: the status code string becomes the only child of the wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaximumPriorityCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetMaximumPriorityCode(ByVal wicStatusCode As String) As String
            ' Returns whatever string the service sends back for the given wicStatusCode, with no
            ' local caching.
            Dim results() As Object = Me.Invoke("GetMaximumPriorityCode", New Object() {wicStatusCode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMaximumPriorityCode(ByVal wicStatusCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each Begin call is a separate request; nothing is shared between overlapping calls
            ' except the connection settings of this client instance.
            Return Me.BeginInvoke("GetMaximumPriorityCode", New Object() {wicStatusCode}, callback, asyncState)
        End Function
        
        Public Function EndGetMaximumPriorityCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMaximumPriorityCodeAsync(ByVal wicStatusCode As String)
            Me.GetMaximumPriorityCodeAsync(wicStatusCode, Nothing)
        End Sub
        
        Public Overloads Sub GetMaximumPriorityCodeAsync(ByVal wicStatusCode As String, ByVal userState As Object)
            ' The cached delegate routes completion to OnGetMaximumPriorityCodeOperationCompleted.
            If (Me.GetMaximumPriorityCodeOperationCompleted Is Nothing) Then
                Me.GetMaximumPriorityCodeOperationCompleted = AddressOf Me.OnGetMaximumPriorityCodeOperationCompleted
            End If
            Me.InvokeAsync("GetMaximumPriorityCode", New Object() {wicStatusCode}, Me.GetMaximumPriorityCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaximumPriorityCodeOperationCompleted(ByVal arg As Object)
            ' Skips creating event arguments when nothing is subscribed to
            ' GetMaximumPriorityCodeCompleted.
            If (Not (Me.GetMaximumPriorityCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMaximumPriorityCodeCompleted(Me, New GetMaximumPriorityCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same stateWicId input as GetIneligibilityNotices, but calls a distinct
        ''' operation with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationNoticeItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetCertificationNoticeItems(ByVal stateWicId As String) As String
            ' Blocks until the service answers; stateWicId is sent unchanged.
            Dim results() As Object = Me.Invoke("GetCertificationNoticeItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertificationNoticeItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking; collect the result with
            ' EndGetCertificationNoticeItems.
            Return Me.BeginInvoke("GetCertificationNoticeItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationNoticeItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCertificationNoticeItemsAsync(ByVal stateWicId As String)
            Me.GetCertificationNoticeItemsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationNoticeItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The callback field is filled on first use, as in the other Async methods.
            If (Me.GetCertificationNoticeItemsOperationCompleted Is Nothing) Then
                Me.GetCertificationNoticeItemsOperationCompleted = AddressOf Me.OnGetCertificationNoticeItemsOperationCompleted
            End If
            Me.InvokeAsync("GetCertificationNoticeItems", New Object() {stateWicId}, Me.GetCertificationNoticeItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationNoticeItemsOperationCompleted(ByVal arg As Object)
            ' Skips creating event arguments when nothing is subscribed to
            ' GetCertificationNoticeItemsCompleted.
            If (Not (Me.GetCertificationNoticeItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationNoticeItemsCompleted(Me, New GetCertificationNoticeItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one stateWicId string and returns a single string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibilityNotices", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetIneligibilityNotices(ByVal stateWicId As String) As String
            ' Failures come back as exceptions from Invoke, not as a special return value.
            Dim results() As Object = Me.Invoke("GetIneligibilityNotices", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIneligibilityNotices(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the same request; the reply is collected with
            ' EndGetIneligibilityNotices.
            Return Me.BeginInvoke("GetIneligibilityNotices", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetIneligibilityNotices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetIneligibilityNoticesAsync(ByVal stateWicId As String)
            Me.GetIneligibilityNoticesAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetIneligibilityNoticesAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Completion is routed to OnGetIneligibilityNoticesOperationCompleted through the
            ' cached delegate.
            If (Me.GetIneligibilityNoticesOperationCompleted Is Nothing) Then
                Me.GetIneligibilityNoticesOperationCompleted = AddressOf Me.OnGetIneligibilityNoticesOperationCompleted
            End If
            Me.InvokeAsync("GetIneligibilityNotices", New Object() {stateWicId}, Me.GetIneligibilityNoticesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIneligibilityNoticesOperationCompleted(ByVal arg As Object)
            ' Skips creating event arguments when nothing is subscribed to
            ' GetIneligibilityNoticesCompleted.
            If (Not (Me.GetIneligibilityNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIneligibilityNoticesCompleted(Me, New GetIneligibilityNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declared as a Sub because the operation returns no value. The call still waits for the
        ''' reply and throws any fault, which is how the caller learns that the delete failed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePostpartumInfant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Sub DeletePostpartumInfant(ByVal postPartumInfantXML As String)
            ' The array Invoke returns is discarded because it carries no return value.
            Me.Invoke("DeletePostpartumInfant", New Object() {postPartumInfantXML})
        End Sub
        
        Public Function BeginDeletePostpartumInfant(ByVal postPartumInfantXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the same request; its IAsyncResult must be passed to
            ' EndDeletePostpartumInfant.
            Return Me.BeginInvoke("DeletePostpartumInfant", New Object() {postPartumInfantXML}, callback, asyncState)
        End Function
        
        Public Sub EndDeletePostpartumInfant(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called even though there is nothing to return: it completes
            ' the call and rethrows any fault from the server.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeletePostpartumInfantAsync(ByVal postPartumInfantXML As String)
            Me.DeletePostpartumInfantAsync(postPartumInfantXML, Nothing)
        End Sub
        
        Public Overloads Sub DeletePostpartumInfantAsync(ByVal postPartumInfantXML As String, ByVal userState As Object)
            ' The cached delegate routes completion to OnDeletePostpartumInfantOperationCompleted.
            If (Me.DeletePostpartumInfantOperationCompleted Is Nothing) Then
                Me.DeletePostpartumInfantOperationCompleted = AddressOf Me.OnDeletePostpartumInfantOperationCompleted
            End If
            Me.InvokeAsync("DeletePostpartumInfant", New Object() {postPartumInfantXML}, Me.DeletePostpartumInfantOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePostpartumInfantOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletePostpartumInfantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs is used, so
                ' subscribers can read only Error, Cancelled and UserState.
                RaiseEvent DeletePostpartumInfantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the infant record and its stop-reason list as two separate string arguments in one
        ''' request, so both reach the service together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePostPartumInfant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Sub SavePostPartumInfant(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String)
            ' The two strings go in the order infant, then stop reasons; reversing them would send
            ' each payload under the wrong element name.
            Me.Invoke("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML})
        End Sub
        
        Public Function BeginSavePostPartumInfant(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the same request; its IAsyncResult must be passed to
            ' EndSavePostPartumInfant.
            Return Me.BeginInvoke("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML}, callback, asyncState)
        End Function
        
        Public Sub EndSavePostPartumInfant(ByVal asyncResult As System.IAsyncResult)
            ' Called only to complete the call and surface a server fault, since nothing is
            ' returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SavePostPartumInfantAsync(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String)
            Me.SavePostPartumInfantAsync(postPartumInfantXML, postpartumInfantBfStopReasonsXML, Nothing)
        End Sub
        
        Public Overloads Sub SavePostPartumInfantAsync(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String, ByVal userState As Object)
            ' The cached delegate routes completion to OnSavePostPartumInfantOperationCompleted.
            If (Me.SavePostPartumInfantOperationCompleted Is Nothing) Then
                Me.SavePostPartumInfantOperationCompleted = AddressOf Me.OnSavePostPartumInfantOperationCompleted
            End If
            Me.InvokeAsync("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML}, Me.SavePostPartumInfantOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePostPartumInfantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePostPartumInfantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs for the same reason as the delete
                ' operation: there is no return value to expose.
                RaiseEvent SavePostPartumInfantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fromDate and toDate are Date values that the serializer writes as date-time elements.
        ''' clinicIds is a single string, so several clinics must be packed into that one argument
        ''' in whatever form the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibleMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' For example, GetIneligibleMembers("A", "C1", d1, d2) sends the array {"A", "C1", d1,
            ' d2}, with the two dates serialized from their Date values.
            Dim results() As Object = Me.Invoke("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the same request; its IAsyncResult must be passed to
            ' EndGetIneligibleMembers.
            Return Me.BeginInvoke("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetIneligibleMembers(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any server fault, then returns slot 0 as the service's string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetIneligibleMembersAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Passes Nothing as userState, so this call cannot be singled out by CancelAsync.
            Me.GetIneligibleMembersAsync(agencyId, clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        Public Overloads Sub GetIneligibleMembersAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The callback field is filled only while it is still Nothing, as in the other Async
            ' methods.
            If (Me.GetIneligibleMembersOperationCompleted Is Nothing) Then
                Me.GetIneligibleMembersOperationCompleted = AddressOf Me.OnGetIneligibleMembersOperationCompleted
            End If
            ' When the reply arrives, the cached delegate receives the same kind of
            ' InvokeCompletedEventArgs as every other operation in this class.
            Me.InvokeAsync("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate}, Me.GetIneligibleMembersOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
