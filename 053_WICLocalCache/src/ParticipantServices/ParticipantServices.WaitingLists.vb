' Client-side proxy calls to a remote SOAP participant service, covering household lookups,
' waiting-list reads and writes, priority queries and termination-notice queries. Every call sends
' its arguments and hands back the service's single string result. Each operation is exposed up to
' three ways: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke,
' and an event-based XxxAsync call through InvokeAsync. That last form ends in a private
' completion handler that raises an XxxCompleted event. In every form, the name string passed to
' the base class must match the method carrying the operation's SOAP attribute (or its
' MessageName), and the object array must list the arguments in that method's parameter order.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces here are what the base class
        ''' writes on the wire. With the wrapped literal style the request becomes one GetHousehold
        ''' element with a householdId child, so renaming the parameter changes the message the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHousehold(ByVal householdId As String) As String
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error. It returns the deserialized return and out values as an array whose first
            ' slot holds this function's return value.
            Dim results() As Object = Me.Invoke("GetHousehold", New Object() {householdId})
            ' With Option Strict Off, CType turns a missing result into Nothing rather than
            ' failing, so callers must allow for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the response arrives,
        ''' and asyncState rides along on the returned IAsyncResult for the caller to read there.
        ''' </summary>
        Public Function BeginGetHousehold(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHousehold", New Object() {householdId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginGetHousehold. EndInvoke waits if the
        ''' call is still running and rethrows any fault, so errors from the Begin form surface here
        ''' rather than in the callback.
        ''' </summary>
        Public Function EndGetHousehold(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the completed event cannot tell this call apart from
        ''' other GetHouseholdAsync calls running at the same time on this instance.
        ''' </summary>
        Public Overloads Sub GetHouseholdAsync(ByVal householdId As String)
            Me.GetHouseholdAsync(householdId, Nothing)
        End Sub
        
        Public Overloads Sub GetHouseholdAsync(ByVal householdId As String, ByVal userState As Object)
            ' The delegate is built on the first async call and then reused, so every later
            ' GetHouseholdAsync call on this proxy shares the same completion handler instead of
            ' allocating a new delegate.
            If (Me.GetHouseholdOperationCompleted Is Nothing) Then
                Me.GetHouseholdOperationCompleted = AddressOf Me.OnGetHouseholdOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, it hands an
            ' InvokeCompletedEventArgs to the cached delegate, posted through the synchronization
            ' context captured when this method was called.
            Me.InvokeAsync("GetHousehold", New Object() {householdId}, Me.GetHouseholdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object because it arrives through a SendOrPostCallback delegate; the only
        ''' value expected here is the InvokeCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OnGetHouseholdOperationCompleted(ByVal arg As Object)
            ' GetHouseholdCompletedEvent is the backing field Visual Basic generates for the
            ' GetHouseholdCompleted event. It is Nothing while no handler is attached, and in that
            ' case the result is dropped without building event arguments.
            If (Not (Me.GetHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler
                ' should check Error and Cancelled before trusting the service string, which sits
                ' in the first slot of Results.
                RaiseEvent GetHouseholdCompleted(Me, New GetHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, so the wrapped request element is sent empty.
        ''' Attribute order differs from GetHousehold above but has no effect on the call.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWaitingListItems() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which is an array of
            ' zero elements. This matches the empty parameter list of GetWaitingListItems.
            Dim results() As Object = Me.Invoke("GetWaitingListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same empty array as the blocking call. The argument count must agree with the
        ''' parameter list of the method the name string points to, or the request cannot be
        ''' serialized.
        ''' </summary>
        Public Function BeginGetWaitingListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWaitingListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the first result slot, which is the same string the blocking GetWaitingListItems
        ''' would have returned for this request.
        ''' </summary>
        Public Function EndGetWaitingListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetWaitingListItemsAsync()
            Me.GetWaitingListItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call and comes back in the event arguments. Giving each
        ''' outstanding call its own object lets CancelAsync(userState) target one call and lets the
        ''' handler match completions to requests.
        ''' </summary>
        Public Overloads Sub GetWaitingListItemsAsync(ByVal userState As Object)
            If (Me.GetWaitingListItemsOperationCompleted Is Nothing) Then
                Me.GetWaitingListItemsOperationCompleted = AddressOf Me.OnGetWaitingListItemsOperationCompleted
            End If
            ' The delegate field read here was set just above, so initialization on the first call
            ' covers every later call.
            Me.InvokeAsync("GetWaitingListItems", New Object(-1) {}, Me.GetWaitingListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The subscriber check happens at completion time, so a handler attached after the call
        ''' starts but before it finishes still receives the result.
        ''' </summary>
        Private Sub OnGetWaitingListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWaitingListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWaitingListItemsCompleted(Me, New GetWaitingListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the first of three SaveWaitingList overloads. It keeps the default message name,
        ''' so both its Invoke name and its wire element are SaveWaitingList, and it takes the whole
        ''' list as one XML string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveWaitingList(ByVal waitingListXML As String) As String
            ' waitingListXML is sent as the text of a single element, so any markup inside it is
            ' escaped by the serializer rather than nested into the envelope.
            Dim results() As Object = Me.Invoke("SaveWaitingList", New Object() {waitingListXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveWaitingList(ByVal waitingListXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWaitingList", New Object() {waitingListXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginSaveWaitingList; the first result slot holds the service's reply
        ''' string.
        ''' </summary>
        Public Function EndSaveWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveWaitingListAsync(ByVal waitingListXML As String)
            Me.SaveWaitingListAsync(waitingListXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' SaveWaitingListOperationCompleted is separate from the fields used by the numbered
        ''' overloads, so each overload raises its own completed event.
        ''' </summary>
        Public Overloads Sub SaveWaitingListAsync(ByVal waitingListXML As String, ByVal userState As Object)
            If (Me.SaveWaitingListOperationCompleted Is Nothing) Then
                Me.SaveWaitingListOperationCompleted = AddressOf Me.OnSaveWaitingListOperationCompleted
            End If
            Me.InvokeAsync("SaveWaitingList", New Object() {waitingListXML}, Me.SaveWaitingListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveWaitingListCompleted only, never the events of the numbered overloads, even
        ''' though all three share the SaveWaitingList name in Visual Basic.
        ''' </summary>
        Private Sub OnSaveWaitingListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingListCompleted(Me, New SaveWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base class tells this overload apart by MessageName SaveWaitingList1, and every
        ''' Invoke-family call below must use that name. On the wire, RequestElementName and
        ''' ResponseElementName send it as SaveWaitingListWithLetter, and the XmlElementAttribute on
        ''' the return type reads the result from SaveWaitingListWithLetterResult.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingListWithLetter", RequestElementName:="SaveWaitingListWithLetter", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseElementName:="SaveWaitingListWithLetterResponse", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveWaitingList1")>  _
        Public Function SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveWaitingListWithLetterResult")> String
            ' The five values go in signature order: stateWicId, addedDate, hasLettersSent,
            ' hasCallPlaced, isActivationNoticeQueued. Swapping two Boolean entries would still
            ' serialize, but each flag would be sent under the wrong element name.
            Dim results() As Object = Me.Invoke("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The numbered method name keeps this Begin/End pair distinct from the other overloads.
        ''' The message string must stay SaveWaitingList1; plain SaveWaitingList would resolve to
        ''' the first overload, which takes one XML string.
        ''' </summary>
        Public Function BeginSaveWaitingList1(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this only with the IAsyncResult from BeginSaveWaitingList1, since the result is
        ''' read from the SaveWaitingListWithLetterResult element of that exchange.
        ''' </summary>
        Public Function EndSaveWaitingList1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveWaitingList1Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean)
            Me.SaveWaitingList1Async(stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each argument is boxed into the object array. addedDate, a Date value, is serialized as
        ''' an XML dateTime, and the three Booleans as XML booleans.
        ''' </summary>
        Public Overloads Sub SaveWaitingList1Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean, ByVal userState As Object)
            If (Me.SaveWaitingList1OperationCompleted Is Nothing) Then
                Me.SaveWaitingList1OperationCompleted = AddressOf Me.OnSaveWaitingList1OperationCompleted
            End If
            ' Uses its own cached delegate field, so completions for this overload reach
            ' SaveWaitingList1Completed and never the plain SaveWaitingList event.
            Me.InvokeAsync("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued}, Me.SaveWaitingList1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same subscriber check as the other handlers. The arguments type is
        ''' SaveWaitingList1CompletedEventArgs, and the result inside it comes from the WithLetter
        ''' response.
        ''' </summary>
        Private Sub OnSaveWaitingList1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingList1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingList1Completed(Me, New SaveWaitingList1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second numbered overload uses MessageName SaveWaitingList2. It is sent as
        ''' SaveWaitingListWithReason, with its result under SaveWaitingListWithReasonResult, and it
        ''' carries a removal reason instead of the letter, call and notice flags.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingListWithReason", RequestElementName:="SaveWaitingListWithReason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseElementName:="SaveWaitingListWithReasonResponse", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveWaitingList2")>  _
        Public Function SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String) As <System.Xml.Serialization.XmlElementAttribute("SaveWaitingListWithReasonResult")> String
            ' For example, SaveWaitingList("A", d, "moved") binds to this overload because its
            ' third argument is a String with three arguments in all, while SaveWaitingList("A",
            ' d, True, False, False) binds to the SaveWaitingList1 form.
            Dim results() As Object = Me.Invoke("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same three values, in the same order, as the blocking overload above, under
        ''' message name SaveWaitingList2.
        ''' </summary>
        Public Function BeginSaveWaitingList2(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved}, callback, asyncState)
        End Function
        
        Public Function EndSaveWaitingList2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveWaitingList2Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String)
            Me.SaveWaitingList2Async(stateWicId, addedDate, reasonRemoved, Nothing)
        End Sub
        
        ''' <summary>
        ''' reasonRemoved is placed third in the array to match its position in the signature. A
        ''' Nothing string is still passed through to the serializer here.
        ''' </summary>
        Public Overloads Sub SaveWaitingList2Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String, ByVal userState As Object)
            If (Me.SaveWaitingList2OperationCompleted Is Nothing) Then
                Me.SaveWaitingList2OperationCompleted = AddressOf Me.OnSaveWaitingList2OperationCompleted
            End If
            Me.InvokeAsync("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved}, Me.SaveWaitingList2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds SaveWaitingList2CompletedEventArgs from the same four InvokeCompletedEventArgs
        ''' fields.
        ''' </summary>
        Private Sub OnSaveWaitingList2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingList2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingList2Completed(Me, New SaveWaitingList2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation keeps its default message name, so DeleteWaitingList is both the Invoke
        ''' name and the request element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteWaitingList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean) As String
            ' The values follow stateWicId, addedDate, isActivationNoticeQueued. stateWicId and
            ' addedDate are the same pair the save overloads send, and the flag name matches the
            ' one in SaveWaitingList1.
            Dim results() As Object = Me.Invoke("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault raised by the delete on the service side is rethrown here, not in the callback
        ''' given to BeginDeleteWaitingList.
        ''' </summary>
        Public Function EndDeleteWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteWaitingListAsync(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean)
            Me.DeleteWaitingListAsync(stateWicId, addedDate, isActivationNoticeQueued, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments are captured in the array when this method runs, so changing the caller's
        ''' variables afterward does not alter the request already queued.
        ''' </summary>
        Public Overloads Sub DeleteWaitingListAsync(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean, ByVal userState As Object)
            If (Me.DeleteWaitingListOperationCompleted Is Nothing) Then
                Me.DeleteWaitingListOperationCompleted = AddressOf Me.OnDeleteWaitingListOperationCompleted
            End If
            Me.InvokeAsync("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued}, Me.DeleteWaitingListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises DeleteWaitingListCompleted when a handler is attached; otherwise the
        ''' outcome, including any error, is silently dropped.
        ''' </summary>
        Private Sub OnDeleteWaitingListOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteWaitingListCompleted(Me, New DeleteWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one stateWicId and returns the service's string for it. The request is wrapped in
        ''' a GetWaitingListActivationListItems element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingListActivationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWaitingListActivationListItems(ByVal stateWicId As String) As String
            ' The single-element array must keep stateWicId as its only entry to match the
            ' one-parameter signature.
            Dim results() As Object = Me.Invoke("GetWaitingListActivationListItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWaitingListActivationListItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWaitingListActivationListItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetWaitingListActivationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetWaitingListActivationListItemsAsync(ByVal stateWicId As String)
            Me.GetWaitingListActivationListItemsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This shares the lazy delegate pattern of the other operations; the field is specific to
        ''' GetWaitingListActivationListItems.
        ''' </summary>
        Public Overloads Sub GetWaitingListActivationListItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetWaitingListActivationListItemsOperationCompleted Is Nothing) Then
                Me.GetWaitingListActivationListItemsOperationCompleted = AddressOf Me.OnGetWaitingListActivationListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetWaitingListActivationListItems", New Object() {stateWicId}, Me.GetWaitingListActivationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' As with the other handlers, the cast assumes InvokeAsync supplied
        ''' InvokeCompletedEventArgs; any other type would throw here.
        ''' </summary>
        Private Sub OnGetWaitingListActivationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWaitingListActivationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWaitingListActivationListItemsCompleted(Me, New GetWaitingListActivationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' benefitsEligibleDate is the only input and is sent as an XML dateTime inside the wrapped
        ''' GetLowestUnservedPriority element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLowestUnservedPriority", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLowestUnservedPriority(ByVal benefitsEligibleDate As Date) As String
            ' Because Date is a value type, the argument can never be Nothing; an unset Date is
            ' sent as its default value rather than being omitted.
            Dim results() As Object = Me.Invoke("GetLowestUnservedPriority", New Object() {benefitsEligibleDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLowestUnservedPriority(ByVal benefitsEligibleDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLowestUnservedPriority", New Object() {benefitsEligibleDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The service answer comes back as a string, not a number, so any priority comparison has
        ''' to parse it on the caller's side.
        ''' </summary>
        Public Function EndGetLowestUnservedPriority(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLowestUnservedPriorityAsync(ByVal benefitsEligibleDate As Date)
            Me.GetLowestUnservedPriorityAsync(benefitsEligibleDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Date is boxed into the object array for InvokeAsync, in the same position it holds
        ''' in the blocking call.
        ''' </summary>
        Public Overloads Sub GetLowestUnservedPriorityAsync(ByVal benefitsEligibleDate As Date, ByVal userState As Object)
            If (Me.GetLowestUnservedPriorityOperationCompleted Is Nothing) Then
                Me.GetLowestUnservedPriorityOperationCompleted = AddressOf Me.OnGetLowestUnservedPriorityOperationCompleted
            End If
            Me.InvokeAsync("GetLowestUnservedPriority", New Object() {benefitsEligibleDate}, Me.GetLowestUnservedPriorityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the outcome as GetLowestUnservedPriorityCompletedEventArgs; Cancelled is true
        ''' when the call was stopped through CancelAsync with its userState.
        ''' </summary>
        Private Sub OnGetLowestUnservedPriorityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLowestUnservedPriorityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLowestUnservedPriorityCompleted(Me, New GetLowestUnservedPriorityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same namespaces and wrapped literal binding as the other operations; only the
        ''' action and element name GetHouseholdIdChanges differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdIdChanges", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdIdChanges(ByVal stateWicId As String) As String
            ' stateWicId is the sole argument, serialized as the single child of the request
            ' element.
            Dim results() As Object = Me.Invoke("GetHouseholdIdChanges", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHouseholdIdChanges(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdIdChanges", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the first result slot of the GetHouseholdIdChanges response as a string.
        ''' </summary>
        Public Function EndGetHouseholdIdChanges(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHouseholdIdChangesAsync(ByVal stateWicId As String)
            Me.GetHouseholdIdChangesAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completions for this operation flow only through GetHouseholdIdChangesOperationCompleted
        ''' to OnGetHouseholdIdChangesOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetHouseholdIdChangesAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetHouseholdIdChangesOperationCompleted Is Nothing) Then
                Me.GetHouseholdIdChangesOperationCompleted = AddressOf Me.OnGetHouseholdIdChangesOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdIdChanges", New Object() {stateWicId}, Me.GetHouseholdIdChangesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event arguments are created only when GetHouseholdIdChangesCompleted has at least one
        ''' subscriber.
        ''' </summary>
        Private Sub OnGetHouseholdIdChangesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdIdChangesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdIdChangesCompleted(Me, New GetHouseholdIdChangesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two string parameters become householdId and address child elements of the
        ''' GetExistingHouseholds request, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetExistingHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetExistingHouseholds(ByVal householdId As String, ByVal address As String) As String
            ' The order householdId then address must match the signature; swapping them would
            ' send each value under the other element name with no error raised.
            Dim results() As Object = Me.Invoke("GetExistingHouseholds", New Object() {householdId, address})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetExistingHouseholds(ByVal householdId As String, ByVal address As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetExistingHouseholds", New Object() {householdId, address}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginGetExistingHouseholds, whose IAsyncResult carries this exchange's
        ''' response.
        ''' </summary>
        Public Function EndGetExistingHouseholds(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetExistingHouseholdsAsync(ByVal householdId As String, ByVal address As String)
            Me.GetExistingHouseholdsAsync(householdId, address, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both strings and userState are captured at call time; passing the same userState object
        ''' to two outstanding calls leaves the handler unable to tell their results apart.
        ''' </summary>
        Public Overloads Sub GetExistingHouseholdsAsync(ByVal householdId As String, ByVal address As String, ByVal userState As Object)
            If (Me.GetExistingHouseholdsOperationCompleted Is Nothing) Then
                Me.GetExistingHouseholdsOperationCompleted = AddressOf Me.OnGetExistingHouseholdsOperationCompleted
            End If
            Me.InvokeAsync("GetExistingHouseholds", New Object() {householdId, address}, Me.GetExistingHouseholdsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetExistingHouseholdsCompleted with the forwarded Results, Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Private Sub OnGetExistingHouseholdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetExistingHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetExistingHouseholdsCompleted(Me, New GetExistingHouseholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fromDate and toDate are declared as strings, not Date values, so no dateTime conversion
        ''' happens on this side; the service receives whatever text the caller supplies.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetTerminationNoticeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String) As String
            ' The three values go in the order fromDate, toDate, certificationId. As with the
            ' other blocking calls, a fault is thrown from Invoke, and otherwise the first result
            ' slot is returned as a string.
            Dim results() As Object = Me.Invoke("GetTerminationNoticeListItems", New Object() {fromDate, toDate, certificationId})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
