' Client proxy calls that send adjunctive-eligibility, contact and EBT household requests to a
' SOAP web service and return DataSet or String results. Each remote operation appears in several
' shapes: a blocking call through Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and
' event-based Async overloads. The Async overloads go through InvokeAsync, which later calls a
' private completion handler, which raises the matching Completed event. Every shape passes the
' same operation name string, and the base class resolves that name to the attributed synchronous
' method, so all shapes share its SOAP action, namespaces, binding style and
' CompressionSoapExtensionAttribute. The only state here is one cached callback delegate per
' operation, created on the first Async call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous GetAdjunctiveEligibility call finishes. InvokeAsync posts it
        ''' through the AsyncOperation it created, so it normally runs on the caller's
        ''' synchronization context (for example a UI thread) instead of a worker thread. If nobody
        ''' has subscribed to the event, the result, including any error, is discarded without
        ''' notice.
        ''' </summary>
        Private Sub OnGetAdjunctiveEligibilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjunctiveEligibilityCompletedEvent) Is Nothing) Then
                ' The base class hands the callback its InvokeCompletedEventArgs as a plain
                ' Object, and the cast recovers the raw results, error, cancel flag and caller
                ' token.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged. A server fault or transport failure
                ' therefore reaches subscribers as data in the event arguments rather than as a
                ' thrown exception, and handlers must check these before reading the result.
                RaiseEvent GetAdjunctiveEligibilityCompleted(Me, New GetAdjunctiveEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with Wrapped style means the request body is one element named after
        ''' the operation, with each parameter as a child element named after the .NET parameter.
        ''' Renaming a parameter therefore changes the message the server receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAdjunctiveEligibility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAdjunctiveEligibility(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' Invoke finds this method's metadata by the name string, so the string must stay
            ' identical to the method name. It serializes ds, blocks until the response arrives,
            ' and throws on a SOAP fault or a network error.
            Dim results() As Object = Me.Invoke("SaveAdjunctiveEligibility", New Object() {ds})
            ' Index 0 of the results array is always the return value. A nil DataSet in the
            ' response becomes Nothing, not an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs on a worker thread when the
        ''' response is ready, and asyncState comes back to it through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSaveAdjunctiveEligibility(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAdjunctiveEligibility", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSaveAdjunctiveEligibility. EndInvoke
        ''' waits if the call is still running and rethrows any failure from the request, so errors
        ''' surface here rather than in the Begin call.
        ''' </summary>
        Public Function EndSaveAdjunctiveEligibility(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the caller token, so handlers of SaveAdjunctiveEligibilityCompleted
        ''' cannot tell this call apart from other concurrent ones.
        ''' </summary>
        Public Overloads Sub SaveAdjunctiveEligibilityAsync(ByVal ds As System.Data.DataSet)
            Me.SaveAdjunctiveEligibilityAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveAdjunctiveEligibilityAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The SendOrPostCallback delegate is built once per proxy instance and cached in the
            ' field, so later calls reuse it. Clearing the field would only cause it to be rebuilt
            ' on the next call.
            If (Me.SaveAdjunctiveEligibilityOperationCompleted Is Nothing) Then
                Me.SaveAdjunctiveEligibilityOperationCompleted = AddressOf Me.OnSaveAdjunctiveEligibilityOperationCompleted
            End If
            ' Returns at once. The DataSet reply arrives only through the completion handler and
            ' the Completed event, and userState is the key that CancelAsync uses to cancel this
            ' particular call.
            Me.InvokeAsync("SaveAdjunctiveEligibility", New Object() {ds}, Me.SaveAdjunctiveEligibilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SaveAdjunctiveEligibility. When subscribers exist, it repackages the
        ''' base class's result into SaveAdjunctiveEligibilityCompletedEventArgs, carrying the
        ''' DataSet reply, any error, the cancel flag and the caller's userState.
        ''' </summary>
        Private Sub OnSaveAdjunctiveEligibilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAdjunctiveEligibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAdjunctiveEligibilityCompleted(Me, New SaveAdjunctiveEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order of the attributes here differs from some other operations. That order has no
        ''' effect, and the method still carries the same namespaces, binding style and extension
        ''' attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveEligibilityContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjunctiveEligibilityContact() As String
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives a length of 0, so
            ' the request wrapper element carries no parameter children.
            Dim results() As Object = Me.Invoke("GetAdjunctiveEligibilityContact", New Object(-1) {})
            ' Whatever string the service returns is passed through unparsed, and a nil reply
            ' yields Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has no operation parameters, so only the callback and state are forwarded, alongside the
        ''' same empty argument array that the blocking call sends.
        ''' </summary>
        Public Function BeginGetAdjunctiveEligibilityContact(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjunctiveEligibilityContact", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the request started by BeginGetAdjunctiveEligibilityContact,
        ''' then converts element 0 to String.
        ''' </summary>
        Public Function EndGetAdjunctiveEligibilityContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the overload below.
        ''' </summary>
        Public Overloads Sub GetAdjunctiveEligibilityContactAsync()
            Me.GetAdjunctiveEligibilityContactAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAdjunctiveEligibilityContactAsync(ByVal userState As Object)
            ' The callback delegate is created lazily, once per proxy, on the first asynchronous
            ' contact request.
            If (Me.GetAdjunctiveEligibilityContactOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveEligibilityContactOperationCompleted = AddressOf Me.OnGetAdjunctiveEligibilityContactOperationCompleted
            End If
            ' Sends the empty argument array asynchronously. The contact string reaches callers
            ' only through GetAdjunctiveEligibilityContactCompleted.
            Me.InvokeAsync("GetAdjunctiveEligibilityContact", New Object(-1) {}, Me.GetAdjunctiveEligibilityContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAdjunctiveEligibilityContactCompleted only when a handler is attached. Any
        ''' error or cancellation is carried in the event arguments rather than thrown.
        ''' </summary>
        Private Sub OnGetAdjunctiveEligibilityContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjunctiveEligibilityContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjunctiveEligibilityContactCompleted(Me, New GetAdjunctiveEligibilityContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element for the single argument is named StateWicID, exactly as the
        ''' parameter is spelled. XML names are case-sensitive, so the spelling matters to the
        ''' server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByStateWicID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactByStateWicID(ByVal StateWicID As String) As String
            ' Sends one string argument and blocks until the contact string, or a fault, comes
            ' back.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByStateWicID", New Object() {StateWicID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the StateWicID lookup. The caller must later pass the returned
        ''' IAsyncResult to EndGetAdjEligContactByStateWicID to get the string or the exception.
        ''' </summary>
        Public Function BeginGetAdjEligContactByStateWicID(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjEligContactByStateWicID", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the response as a String, or rethrows the error the call hit.
        ''' </summary>
        Public Function EndGetAdjEligContactByStateWicID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no caller token.
        ''' </summary>
        Public Overloads Sub GetAdjEligContactByStateWicIDAsync(ByVal StateWicID As String)
            Me.GetAdjEligContactByStateWicIDAsync(StateWicID, Nothing)
        End Sub
        
        Public Overloads Sub GetAdjEligContactByStateWicIDAsync(ByVal StateWicID As String, ByVal userState As Object)
            ' Lazily caches the completion delegate so that every StateWicID lookup on this proxy
            ' shares one instance.
            If (Me.GetAdjEligContactByStateWicIDOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByStateWicIDOperationCompleted = AddressOf Me.OnGetAdjEligContactByStateWicIDOperationCompleted
            End If
            ' The argument array has one slot, matching the single parameter of the attributed
            ' method that the name resolves to.
            Me.InvokeAsync("GetAdjEligContactByStateWicID", New Object() {StateWicID}, Me.GetAdjEligContactByStateWicIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished StateWicID lookup to subscribers of
        ''' GetAdjEligContactByStateWicIDCompleted, with error and cancellation data intact.
        ''' </summary>
        Private Sub OnGetAdjEligContactByStateWicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactByStateWicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjEligContactByStateWicIDCompleted(Me, New GetAdjEligContactByStateWicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a household id plus a Date. The Date is written as an XML dateTime, so its
        ''' time-of-day part is sent too, not just the calendar day.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAdjEligContactByHouseholdId(ByVal householdId As String, ByVal screenDate As Date) As String
            ' Array positions must follow the method's parameter order, householdId then
            ' screenDate. A swap would be caught only at serialization, when the Date would not
            ' match the string parameter.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two arguments as the blocking call, started without waiting. The callback and
        ''' asyncState follow the usual Begin pattern.
        ''' </summary>
        Public Function BeginGetAdjEligContactByHouseholdId(ByVal householdId As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the household lookup begun by BeginGetAdjEligContactByHouseholdId and converts
        ''' the reply to String.
        ''' </summary>
        Public Function EndGetAdjEligContactByHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAdjEligContactByHouseholdIdAsync(ByVal householdId As String, ByVal screenDate As Date)
            Me.GetAdjEligContactByHouseholdIdAsync(householdId, screenDate, Nothing)
        End Sub
        
        Public Overloads Sub GetAdjEligContactByHouseholdIdAsync(ByVal householdId As String, ByVal screenDate As Date, ByVal userState As Object)
            ' One cached delegate per proxy serves every asynchronous household lookup.
            If (Me.GetAdjEligContactByHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByHouseholdIdOperationCompleted = AddressOf Me.OnGetAdjEligContactByHouseholdIdOperationCompleted
            End If
            ' Starts the two-argument request. The reply is delivered through
            ' GetAdjEligContactByHouseholdIdCompleted on the caller's synchronization context.
            Me.InvokeAsync("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate}, Me.GetAdjEligContactByHouseholdIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no handler attached, the completed household lookup is dropped. Otherwise its
        ''' results, error, cancel flag and token are wrapped in the typed event arguments.
        ''' </summary>
        Private Sub OnGetAdjEligContactByHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactByHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjEligContactByHouseholdIdCompleted(Me, New GetAdjEligContactByHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter names here are StateWicID and ScreenDate, capitalized unlike the household
        ''' variant, and the request elements take those exact names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByStateWicIDandScreenDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date) As String
            ' Sends the state WIC id and the screening Date in that order, and waits for the
            ' contact string.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the two-argument lookup on a worker thread. The returned IAsyncResult must go to
        ''' the matching End method.
        ''' </summary>
        Public Function BeginGetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if needed, then rethrows any failure or returns element 0 as a String.
        ''' </summary>
        Public Function EndGetAdjEligContactByStateWicIDandScreenDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAdjEligContactByStateWicIDandScreenDateAsync(ByVal StateWicID As String, ByVal ScreenDate As Date)
            Me.GetAdjEligContactByStateWicIDandScreenDateAsync(StateWicID, ScreenDate, Nothing)
        End Sub
        
        Public Overloads Sub GetAdjEligContactByStateWicIDandScreenDateAsync(ByVal StateWicID As String, ByVal ScreenDate As Date, ByVal userState As Object)
            ' Creates the completion delegate only if the cached field is still empty.
            If (Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted = AddressOf Me.OnGetAdjEligContactByStateWicIDandScreenDateOperationCompleted
            End If
            ' Queues the request. The result is available only through
            ' GetAdjEligContactByStateWicIDandScreenDateCompleted.
            Me.InvokeAsync("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate}, Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the Completed event for the date-qualified lookup, passing errors through as
        ''' data.
        ''' </summary>
        Private Sub OnGetAdjEligContactByStateWicIDandScreenDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactByStateWicIDandScreenDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjEligContactByStateWicIDandScreenDateCompleted(Me, New GetAdjEligContactByStateWicIDandScreenDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation that returns a single string. Any structure inside that string
        ''' is defined by the service, not checked here.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveIDsFromContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAdjunctiveIDsFromContacts() As String
            ' Sends an empty argument array (length 0) and blocks for the reply.
            Dim results() As Object = Me.Invoke("GetAdjunctiveIDsFromContacts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start with no operation arguments.
        ''' </summary>
        Public Function BeginGetAdjunctiveIDsFromContacts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjunctiveIDsFromContacts", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginGetAdjunctiveIDsFromContacts.
        ''' </summary>
        Public Function EndGetAdjunctiveIDsFromContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAdjunctiveIDsFromContactsAsync()
            Me.GetAdjunctiveIDsFromContactsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAdjunctiveIDsFromContactsAsync(ByVal userState As Object)
            ' Delegate cached per proxy on first use.
            If (Me.GetAdjunctiveIDsFromContactsOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveIDsFromContactsOperationCompleted = AddressOf Me.OnGetAdjunctiveIDsFromContactsOperationCompleted
            End If
            ' Fire-and-return request. The string arrives through
            ' GetAdjunctiveIDsFromContactsCompleted.
            Me.InvokeAsync("GetAdjunctiveIDsFromContacts", New Object(-1) {}, Me.GetAdjunctiveIDsFromContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Publishes the finished call only when handlers are attached.
        ''' </summary>
        Private Sub OnGetAdjunctiveIDsFromContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjunctiveIDsFromContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjunctiveIDsFromContactsCompleted(Me, New GetAdjunctiveIDsFromContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A DataSet is sent and returned. DataSet serializes itself with its schema and a
        ''' diffgram, so row states such as added or modified travel with the rows to the server.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAdjunctiveEligibilityContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAdjunctiveEligibilityContact(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' Blocks until the server returns its DataSet or a fault is thrown.
            Dim results() As Object = Me.Invoke("SaveAdjunctiveEligibilityContact", New Object() {ds})
            ' The returned DataSet is a new object built from the response XML, separate from the
            ' ds that was passed in.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the save without waiting, and keeps ds referenced until the request has been
        ''' serialized.
        ''' </summary>
        Public Function BeginSaveAdjunctiveEligibilityContact(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAdjunctiveEligibilityContact", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginSaveAdjunctiveEligibilityContact. It rethrows
        ''' any save failure.
        ''' </summary>
        Public Function EndSaveAdjunctiveEligibilityContact(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveAdjunctiveEligibilityContactAsync(ByVal ds As System.Data.DataSet)
            Me.SaveAdjunctiveEligibilityContactAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveAdjunctiveEligibilityContactAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Lazily caches the callback shared by every asynchronous contact save on this proxy.
            If (Me.SaveAdjunctiveEligibilityContactOperationCompleted Is Nothing) Then
                Me.SaveAdjunctiveEligibilityContactOperationCompleted = AddressOf Me.OnSaveAdjunctiveEligibilityContactOperationCompleted
            End If
            ' The reply DataSet reaches callers through SaveAdjunctiveEligibilityContactCompleted,
            ' never as a return value.
            Me.InvokeAsync("SaveAdjunctiveEligibilityContact", New Object() {ds}, Me.SaveAdjunctiveEligibilityContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the contact-save Completed event when subscribed, with any server error held in
        ''' the event arguments.
        ''' </summary>
        Private Sub OnSaveAdjunctiveEligibilityContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAdjunctiveEligibilityContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAdjunctiveEligibilityContactCompleted(Me, New SaveAdjunctiveEligibilityContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four strings. Their order in every argument array below must stay panNumber,
        ''' computerName, clinicId, agencyId, because the values are matched to parameters by
        ''' position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTHouseholdID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadEBTHouseholdID(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String) As String
            ' Blocking call that returns the service's string reply for the given pan number.
            Dim results() As Object = Me.Invoke("LoadEBTHouseholdID", New Object() {panNumber, computerName, clinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same four arguments in the same order, started asynchronously.
        ''' </summary>
        Public Function BeginLoadEBTHouseholdID(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadEBTHouseholdID", New Object() {panNumber, computerName, clinicId, agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call from BeginLoadEBTHouseholdID, rethrowing any failure.
        ''' </summary>
        Public Function EndLoadEBTHouseholdID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the five-argument overload.
        ''' </summary>
        Public Overloads Sub LoadEBTHouseholdIDAsync(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String)
            Me.LoadEBTHouseholdIDAsync(panNumber, computerName, clinicId, agencyId, Nothing)
        End Sub
        
        Public Overloads Sub LoadEBTHouseholdIDAsync(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' One cached completion delegate per proxy instance.
            If (Me.LoadEBTHouseholdIDOperationCompleted Is Nothing) Then
                Me.LoadEBTHouseholdIDOperationCompleted = AddressOf Me.OnLoadEBTHouseholdIDOperationCompleted
            End If
            ' Queues the four-argument request. The result is delivered through
            ' LoadEBTHouseholdIDCompleted.
            Me.InvokeAsync("LoadEBTHouseholdID", New Object() {panNumber, computerName, clinicId, agencyId}, Me.LoadEBTHouseholdIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LoadEBTHouseholdIDCompleted only if handlers exist, forwarding error and
        ''' cancellation unchanged.
        ''' </summary>
        Private Sub OnLoadEBTHouseholdIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadEBTHouseholdIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEBTHouseholdIDCompleted(Me, New LoadEBTHouseholdIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its four-parameter shape and order with LoadEBTHouseholdID, so a call site could
        ''' pass arguments to the wrong operation without any compiler error.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/EbtResetBadPinCount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EbtResetBadPinCount(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String) As String
            ' Blocks until the service replies, and returns that reply as a String.
            Dim results() As Object = Me.Invoke("EbtResetBadPinCount", New Object() {panNumber, computerName, clinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start with the same four positional arguments.
        ''' </summary>
        Public Function BeginEbtResetBadPinCount(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EbtResetBadPinCount", New Object() {panNumber, computerName, clinicId, agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the results, or rethrows the error from the request.
        ''' </summary>
        Public Function EndEbtResetBadPinCount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub EbtResetBadPinCountAsync(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String)
            Me.EbtResetBadPinCountAsync(panNumber, computerName, clinicId, agencyId, Nothing)
        End Sub
        
        Public Overloads Sub EbtResetBadPinCountAsync(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' Delegate created once, then reused by every later call.
            If (Me.EbtResetBadPinCountOperationCompleted Is Nothing) Then
                Me.EbtResetBadPinCountOperationCompleted = AddressOf Me.OnEbtResetBadPinCountOperationCompleted
            End If
            ' The reply reaches callers only via EbtResetBadPinCountCompleted.
            Me.InvokeAsync("EbtResetBadPinCount", New Object() {panNumber, computerName, clinicId, agencyId}, Me.EbtResetBadPinCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises EbtResetBadPinCountCompleted with the results, error, cancel flag and token when
        ''' subscribed.
        ''' </summary>
        Private Sub OnEbtResetBadPinCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.EbtResetBadPinCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EbtResetBadPinCountCompleted(Me, New EbtResetBadPinCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters. includeAlternate is written as an XML boolean (true or false), while
        ''' the other four are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTHouseholdAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadEBTHouseholdAccount(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal usrClinicId As String, ByVal agencyId As String) As String
            ' Argument order must stay householdID, computerName, includeAlternate, usrClinicId,
            ' agencyId to match the method's parameter positions.
            Dim results() As Object = Me.Invoke("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate, usrClinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the five-argument request and returns an IAsyncResult for
        ''' EndLoadEBTHouseholdAccount.
        ''' </summary>
        Public Function BeginLoadEBTHouseholdAccount(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal usrClinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate, usrClinicId, agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the account load, rethrowing any failure, and converts element 0 to String.
        ''' </summary>
        Public Function EndLoadEBTHouseholdAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, so a handler cannot tell this call apart from other
        ''' account loads that were also started without a token.
        ''' </summary>
        Public Overloads Sub LoadEBTHouseholdAccountAsync(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal usrClinicId As String, ByVal agencyId As String)
            Me.LoadEBTHouseholdAccountAsync(householdID, computerName, includeAlternate, usrClinicId, agencyId, Nothing)
        End Sub
        
    End Class
    
End Namespace
