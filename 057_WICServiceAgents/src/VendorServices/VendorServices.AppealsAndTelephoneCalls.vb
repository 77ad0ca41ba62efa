' Wraps a set of SOAP web-service operations for appeals, final dispositions, telephone calls,
' term disqualifications, followup relationships, corporate parents and wholesalers, and offers
' each one in three calling styles on the same client class. The blocking method packs its
' arguments, in declaration order, into an object array and passes it to Invoke, which returns the
' response values with the result at index 0. Begin/End pairs run the same array through the
' IAsyncResult pattern. The ...Async overloads cache a completion delegate in a per-operation
' field on first use and route the finished call through a private On...OperationCompleted
' handler, which raises the matching ...Completed event. Every operation here returns a single
' string.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an event-style GetApplicationSurveys call finishes. arg is the state the base
        ''' class hands to the cached SendOrPostCallback, and its Results, Error, Cancelled and
        ''' UserState are copied unchanged into the typed event args.
        ''' </summary>
        Private Sub OnGetApplicationSurveysOperationCompleted(ByVal arg As Object)
            ' GetApplicationSurveysCompletedEvent is the hidden backing delegate that VB generates
            ' for the event. Testing it for Nothing skips the cast and the event-args allocation
            ' when no handler is attached; RaiseEvent alone would already do nothing in that case.
            If (Not (Me.GetApplicationSurveysCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeCompletedEventArgs as the callback argument, so
                ' this direct CType matches what the base class sends.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Faults and cancellation are not thrown here. They travel inside the event args,
                ' so a handler must check Error and Cancelled before it reads a result.
                RaiseEvent GetApplicationSurveysCompleted(Me, New GetApplicationSurveysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Wrapped style and Literal use, the request body is one element named
        ''' GetFinalDisposition in the request namespace, with a child element named after each
        ''' parameter. Renaming finalDispositionId therefore changes the wire message. The first
        ''' argument becomes the SOAPAction header. Every operation in this file carries the same
        ''' pair of attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFinalDisposition", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFinalDisposition(ByVal finalDispositionId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetFinalDispositionResult")> String
            ' Invoke blocks until the response arrives. It resolves the operation by matching this
            ' string against the class's attributed method names, so the literal must stay equal
            ' to the function name. A SOAP fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("GetFinalDisposition", New Object() {finalDispositionId})
            ' results(0) is the unwrapped return value. A nil result arrives as Nothing, and CType
            ' passes Nothing through instead of turning it into an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback runs when the request completes, and
        ''' asyncState comes back as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetFinalDisposition(ByVal finalDispositionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFinalDisposition", New Object() {finalDispositionId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once with the IAsyncResult from BeginGetFinalDisposition. It waits if the
        ''' request is still running, and it rethrows any transport error or SOAP fault here rather
        ''' than in the callback.
        ''' </summary>
        Public Function EndGetFinalDisposition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so the UserState of the completed event's args is
        ''' Nothing for calls made this way.
        ''' </summary>
        Public Overloads Sub GetFinalDispositionAsync(ByVal finalDispositionId As Integer)
            Me.GetFinalDispositionAsync(finalDispositionId, Nothing)
        End Sub
        
        Public Overloads Sub GetFinalDispositionAsync(ByVal finalDispositionId As Integer, ByVal userState As Object)
            ' The SendOrPostCallback field is filled on the first call and reused afterwards, so
            ' repeated calls share one delegate instead of allocating one each time.
            If (Me.GetFinalDispositionOperationCompleted Is Nothing) Then
                Me.GetFinalDispositionOperationCompleted = AddressOf Me.OnGetFinalDispositionOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later invokes the cached callback
            ' through the synchronization context captured when the call started, so the Completed
            ' event normally reaches the calling UI thread when one exists.
            Me.InvokeAsync("GetFinalDisposition", New Object() {finalDispositionId}, Me.GetFinalDispositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same relay as the other completion handlers, specialised to
        ''' GetFinalDispositionCompletedEventArgs so subscribers get a typed args object for this
        ''' operation.
        ''' </summary>
        Private Sub OnGetFinalDispositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFinalDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the same object array the blocking method indexes at 0,
                ' handed over as is for the typed args to expose.
                RaiseEvent GetFinalDispositionCompleted(Me, New GetFinalDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four child elements in the order startDate, parentId, isEvent, appealXml.
        ''' startDate is serialized as an xs:dateTime. appealXml goes out as an ordinary string, so
        ''' any markup inside it is escaped as text rather than embedded as child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveAppeal", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveAppeal(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveAppealResult")> String
            ' Example: SaveAppeal(d, 42, True, xml) packs {d, 42, True, xml}. The base class maps
            ' array slots to parameters by position, so reordering this array sends values under
            ' the wrong element names, or fails to serialize them when the types differ.
            Dim results() As Object = Me.Invoke("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState stay on the client. Only the four values in the array are
        ''' serialized into the request.
        ''' </summary>
        Public Function BeginSaveAppeal(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string SaveAppeal would return, taken from index 0 after EndInvoke has
        ''' rethrown any failure.
        ''' </summary>
        Public Function EndSaveAppeal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveAppealAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String)
            Me.SaveAppealAsync(startDate, parentId, isEvent, appealXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed to InvokeAsync and comes back in the UserState of the
        ''' SaveAppealCompleted args. Give each outstanding call its own value so handlers can tell
        ''' the calls apart.
        ''' </summary>
        Public Overloads Sub SaveAppealAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String, ByVal userState As Object)
            If (Me.SaveAppealOperationCompleted Is Nothing) Then
                Me.SaveAppealOperationCompleted = AddressOf Me.OnSaveAppealOperationCompleted
            End If
            ' The argument array must stay in the same order as the blocking and Begin variants,
            ' because all three go through the same operation description.
            Me.InvokeAsync("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml}, Me.SaveAppealOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveAppealCompleted only when a handler is attached. Otherwise the result of the
        ''' finished call is dropped.
        ''' </summary>
        Private Sub OnSaveAppealOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAppealCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAppealCompleted(Me, New SaveAppealCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes six parameters. eventId sits between isEvent and followupIds, and all six become
        ''' child elements in that order. followupIds is a single string, so any list of ids has to
        ''' be formatted by the caller before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFinalDisposition", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveFinalDisposition(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveFinalDispositionResult")> String
            ' Example: SaveFinalDisposition(d, 7, False, 0, ids, xml) packs {d, 7, False, 0, ids,
            ' xml}. A zero eventId is serialized as a normal xs:int value 0, not omitted.
            Dim results() As Object = Me.Invoke("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same six values as the blocking call, followed by the two client-side APM arguments that
        ''' never reach the service.
        ''' </summary>
        Public Function BeginSaveFinalDisposition(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the Begin call finishes if it has not already. Any fault is raised from
        ''' this call.
        ''' </summary>
        Public Function EndSaveFinalDisposition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveFinalDispositionAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String)
            Me.SaveFinalDispositionAsync(startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached SaveFinalDispositionOperationCompleted delegate ties every call of this
        ''' operation to OnSaveFinalDispositionOperationCompleted.
        ''' </summary>
        Public Overloads Sub SaveFinalDispositionAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String, ByVal userState As Object)
            If (Me.SaveFinalDispositionOperationCompleted Is Nothing) Then
                Me.SaveFinalDispositionOperationCompleted = AddressOf Me.OnSaveFinalDispositionOperationCompleted
            End If
            ' Returns before the request is sent over the wire. Results arrive only through the
            ' SaveFinalDispositionCompleted event.
            Me.InvokeAsync("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml}, Me.SaveFinalDispositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the base-class completion into the SaveFinalDispositionCompleted event with typed
        ''' args.
        ''' </summary>
        Private Sub OnSaveFinalDispositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFinalDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was stopped through CancelAsync with the same
                ' userState. In that case Error and Results should not be relied on.
                RaiseEvent SaveFinalDispositionCompleted(Me, New SaveFinalDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument read whose body element carries one telephoneId child, with the answer
        ''' expected in GetTelephoneCallResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTelephoneCall", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetTelephoneCall(ByVal telephoneId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetTelephoneCallResult")> String
            ' A non-fault response is unwrapped to one value, which the next line casts to String.
            Dim results() As Object = Me.Invoke("GetTelephoneCall", New Object() {telephoneId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle for collecting the result, so it must
        ''' reach EndGetTelephoneCall.
        ''' </summary>
        Public Function BeginGetTelephoneCall(ByVal telephoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTelephoneCall", New Object() {telephoneId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows failures of the Begin call at this point.
        ''' </summary>
        Public Function EndGetTelephoneCall(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetTelephoneCallAsync(ByVal telephoneId As Integer)
            Me.GetTelephoneCallAsync(telephoneId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once per client instance and then reused for every
        ''' GetTelephoneCall request it starts.
        ''' </summary>
        Public Overloads Sub GetTelephoneCallAsync(ByVal telephoneId As Integer, ByVal userState As Object)
            If (Me.GetTelephoneCallOperationCompleted Is Nothing) Then
                Me.GetTelephoneCallOperationCompleted = AddressOf Me.OnGetTelephoneCallOperationCompleted
            End If
            ' A failure does not throw from this line. It is reported later through the Error
            ' property of the completed event's args.
            Me.InvokeAsync("GetTelephoneCall", New Object() {telephoneId}, Me.GetTelephoneCallOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to GetTelephoneCallCompleted.
        ''' </summary>
        Private Sub OnGetTelephoneCallOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTelephoneCallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever object was passed to GetTelephoneCallAsync, or Nothing
                ' from the short overload.
                RaiseEvent GetTelephoneCallCompleted(Me, New GetTelephoneCallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-part shape as SaveAppeal (startDate, parentId, isEvent, then a string
        ''' payload), but the payload element is named telephoneCall.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTelephoneCallFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveTelephoneCallFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTelephoneCallFollowupResult")> String
            ' Example: SaveTelephoneCallFollowup(d, 15, True, call) packs {d, 15, True, call} and
            ' sends isEvent as the xs:boolean true.
            Dim results() As Object = Me.Invoke("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start of the same request. The array contents must match the blocking call's.
        ''' </summary>
        Public Function BeginSaveTelephoneCallFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the Begin call and returns its string, rethrowing any error.
        ''' </summary>
        Public Function EndSaveTelephoneCallFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String)
            Me.SaveTelephoneCallFollowupAsync(startDate, parentId, isEvent, telephoneCall, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnSaveTelephoneCallFollowupOperationCompleted on first use, then starts the
        ''' request.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String, ByVal userState As Object)
            If (Me.SaveTelephoneCallFollowupOperationCompleted Is Nothing) Then
                Me.SaveTelephoneCallFollowupOperationCompleted = AddressOf Me.OnSaveTelephoneCallFollowupOperationCompleted
            End If
            ' The returned string is never available from this line. It is read from the args of
            ' SaveTelephoneCallFollowupCompleted.
            Me.InvokeAsync("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall}, Me.SaveTelephoneCallFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to SaveTelephoneCallFollowupCompleted.
        ''' </summary>
        Private Sub OnSaveTelephoneCallFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTelephoneCallFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTelephoneCallFollowupCompleted(Me, New SaveTelephoneCallFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other telephone-call save, this operation takes no parentId or isEvent. It
        ''' sends startDate, description and telephoneCall in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTelephoneCallEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveTelephoneCallEvent(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTelephoneCallEventResult")> String
            ' Example: SaveTelephoneCallEvent(d, text, call) packs {d, text, call}. Both strings
            ' are escaped as text, so characters such as < in description are safe to send.
            Dim results() As Object = Me.Invoke("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start. callback and asyncState are not serialized.
        ''' </summary>
        Public Function BeginSaveTelephoneCallEvent(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the result of BeginSaveTelephoneCallEvent and rethrows its failure, if any.
        ''' </summary>
        Public Function EndSaveTelephoneCallEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallEventAsync(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String)
            Me.SaveTelephoneCallEventAsync(startDate, description, telephoneCall, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is checked and filled before each call, so the first call on any
        ''' thread sets it up.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallEventAsync(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String, ByVal userState As Object)
            If (Me.SaveTelephoneCallEventOperationCompleted Is Nothing) Then
                Me.SaveTelephoneCallEventOperationCompleted = AddressOf Me.OnSaveTelephoneCallEventOperationCompleted
            End If
            ' Sends the same three values as the blocking call, in the same order.
            Me.InvokeAsync("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall}, Me.SaveTelephoneCallEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to SaveTelephoneCallEventCompleted.
        ''' </summary>
        Private Sub OnSaveTelephoneCallEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTelephoneCallEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTelephoneCallEventCompleted(Me, New SaveTelephoneCallEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-id read sending one termDisqualificationId element and reading
        ''' GetTermDisqualificationResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTermDisqualification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetTermDisqualification(ByVal termDisqualificationId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetTermDisqualificationResult")> String
            ' Blocks the calling thread for the whole round trip, including any work done by the
            ' extension attribute on this method.
            Dim results() As Object = Me.Invoke("GetTermDisqualification", New Object() {termDisqualificationId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Pair it with EndGetTermDisqualification.
        ''' </summary>
        Public Function BeginGetTermDisqualification(ByVal termDisqualificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTermDisqualification", New Object() {termDisqualificationId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns results(0) as a string after EndInvoke has surfaced any fault.
        ''' </summary>
        Public Function EndGetTermDisqualification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetTermDisqualificationAsync(ByVal termDisqualificationId As Integer)
            Me.GetTermDisqualificationAsync(termDisqualificationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnGetTermDisqualificationOperationCompleted, then starts the call.
        ''' </summary>
        Public Overloads Sub GetTermDisqualificationAsync(ByVal termDisqualificationId As Integer, ByVal userState As Object)
            If (Me.GetTermDisqualificationOperationCompleted Is Nothing) Then
                Me.GetTermDisqualificationOperationCompleted = AddressOf Me.OnGetTermDisqualificationOperationCompleted
            End If
            ' Completion is reported only through GetTermDisqualificationCompleted.
            Me.InvokeAsync("GetTermDisqualification", New Object() {termDisqualificationId}, Me.GetTermDisqualificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to GetTermDisqualificationCompleted.
        ''' </summary>
        Private Sub OnGetTermDisqualificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTermDisqualificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTermDisqualificationCompleted(Me, New GetTermDisqualificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends parentFollowupActivityId as the single child element and reads one string back
        ''' from GetFollowupRelationshipsResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupRelationships", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFollowupRelationships(ByVal parentFollowupActivityId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetFollowupRelationshipsResult")> String
            ' The Integer is serialized as an xs:int, so 0 and negative values are sent as
            ' written.
            Dim results() As Object = Me.Invoke("GetFollowupRelationships", New Object() {parentFollowupActivityId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start of the same lookup.
        ''' </summary>
        Public Function BeginGetFollowupRelationships(ByVal parentFollowupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFollowupRelationships", New Object() {parentFollowupActivityId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the lookup begun by BeginGetFollowupRelationships.
        ''' </summary>
        Public Function EndGetFollowupRelationships(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetFollowupRelationshipsAsync(ByVal parentFollowupActivityId As Integer)
            Me.GetFollowupRelationshipsAsync(parentFollowupActivityId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached callback after the first call.
        ''' </summary>
        Public Overloads Sub GetFollowupRelationshipsAsync(ByVal parentFollowupActivityId As Integer, ByVal userState As Object)
            If (Me.GetFollowupRelationshipsOperationCompleted Is Nothing) Then
                Me.GetFollowupRelationshipsOperationCompleted = AddressOf Me.OnGetFollowupRelationshipsOperationCompleted
            End If
            ' Queues the request and returns immediately.
            Me.InvokeAsync("GetFollowupRelationships", New Object() {parentFollowupActivityId}, Me.GetFollowupRelationshipsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to GetFollowupRelationshipsCompleted.
        ''' </summary>
        Private Sub OnGetFollowupRelationshipsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFollowupRelationshipsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFollowupRelationshipsCompleted(Me, New GetFollowupRelationshipsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only input is one string, sent as a corporateParent element, and the result comes
        ''' back in SaveCorporateParentResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveCorporateParent(ByVal corporateParent As String) As <System.Xml.Serialization.XmlElementAttribute("SaveCorporateParentResult")> String
            ' Example: SaveCorporateParent(s) packs {s}. A Nothing s is sent as an absent or nil
            ' element rather than an empty string.
            Dim results() As Object = Me.Invoke("SaveCorporateParent", New Object() {corporateParent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start with the same single value.
        ''' </summary>
        Public Function BeginSaveCorporateParent(ByVal corporateParent As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCorporateParent", New Object() {corporateParent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the save begun by BeginSaveCorporateParent.
        ''' </summary>
        Public Function EndSaveCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveCorporateParentAsync(ByVal corporateParent As String)
            Me.SaveCorporateParentAsync(corporateParent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then starts the save.
        ''' </summary>
        Public Overloads Sub SaveCorporateParentAsync(ByVal corporateParent As String, ByVal userState As Object)
            If (Me.SaveCorporateParentOperationCompleted Is Nothing) Then
                Me.SaveCorporateParentOperationCompleted = AddressOf Me.OnSaveCorporateParentOperationCompleted
            End If
            ' Errors show up later in the event args' Error property, not as an exception here.
            Me.InvokeAsync("SaveCorporateParent", New Object() {corporateParent}, Me.SaveCorporateParentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to SaveCorporateParentCompleted.
        ''' </summary>
        Private Sub OnSaveCorporateParentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCorporateParentCompleted(Me, New SaveCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the wholesaler string followed by four separate Boolean flags in the fixed order
        ''' formula, grocery, milk, pharmacy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveWholesaler(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveWholesalerResult")> String
            ' Example: SaveWholesaler(w, True, False, True, False) packs {w, True, False, True,
            ' False}, which yields formula true, grocery false, milk true, pharmacy false on the
            ' wire. Swapping two flags here silently changes the saved values.
            Dim results() As Object = Me.Invoke("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start. The five message values precede callback and asyncState.
        ''' </summary>
        Public Function BeginSaveWholesaler(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the save's string result, or rethrows the failure of the Begin call.
        ''' </summary>
        Public Function EndSaveWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveWholesalerAsync(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean)
            Me.SaveWholesalerAsync(wholesaler, formula, grocery, milk, pharmacy, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills SaveWholesalerOperationCompleted on first use so every async wholesaler save
        ''' shares one callback.
        ''' </summary>
        Public Overloads Sub SaveWholesalerAsync(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean, ByVal userState As Object)
            If (Me.SaveWholesalerOperationCompleted Is Nothing) Then
                Me.SaveWholesalerOperationCompleted = AddressOf Me.OnSaveWholesalerOperationCompleted
            End If
            ' The array here must match the blocking call's five values and their order.
            Me.InvokeAsync("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy}, Me.SaveWholesalerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion to SaveWholesalerCompleted. Nothing is raised when no handler is
        ''' subscribed.
        ''' </summary>
        Private Sub OnSaveWholesalerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four fields of invokeArgs are passed through unchanged. The typed args
                ' decide how Results and Error are exposed to handlers.
                RaiseEvent SaveWholesalerCompleted(Me, New SaveWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
