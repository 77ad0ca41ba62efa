' Exposes remote operations on education topics, fixed location list items, BFContactTopic
' records, initial contacts and risk factor references as methods of a SOAP client; each takes at
' most one string argument and returns a string. Each operation is offered in up to three call
' styles that share one operation name: a blocking method over Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and Async overloads over InvokeAsync. The Async overloads cache a
' completion delegate in a per-operation field, and that delegate's target turns the framework's
' completion data into a typed event. The method attributes fix the request and response shape, so
' action strings, operation names and parameter names must stay in step with the service.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
Partial Public Class ParticipantServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for the DeleteMedicalProvider asynchronous call. InvokeAsync hands it a
    ''' plain Object that carries an InvokeCompletedEventArgs, and the callback republishes it as
    ''' the typed DeleteMedicalProviderCompleted event.
    ''' </summary>
    Private Sub OnDeleteMedicalProviderOperationCompleted(ByVal arg As Object)
        ' DeleteMedicalProviderCompletedEvent is the hidden backing field VB creates for the
        ' event. It is Nothing while no handler is attached, and in that case the outcome is
        ' dropped without building an args object.
        If (Not (Me.DeleteMedicalProviderCompletedEvent) Is Nothing) Then
            ' The direct CType throws InvalidCastException if anything other than
            ' InvokeCompletedEventArgs arrives, so this method should only be wired as an
            ' InvokeAsync completion delegate.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass through unchanged. A server fault or
            ' transport failure therefore reaches handlers through Error, not as an exception
            ' thrown on the caller's thread.
            RaiseEvent DeleteMedicalProviderCompleted(Me, New DeleteMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsEducationTopicInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function IsEducationTopicInUse(ByVal educationTopicXml As String) As String
        ' Invoke serializes the argument inside the wrapper element, blocks until the reply
        ' arrives, and throws rather than returning on failure, for example a SoapException for a
        ' server fault. The first argument must equal this method's own name, because Invoke uses
        ' it to find the attribute metadata for the call.
        Dim results() As Object = Me.Invoke("IsEducationTopicInUse", New Object() {educationTopicXml})
        ' Slot 0 of the results array is the service's return value. If the service returns
        ' Nothing, CType yields Nothing rather than an empty string, so callers must test for it.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginIsEducationTopicInUse(ByVal educationTopicXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The returned IAsyncResult must later be passed
        ' to EndIsEducationTopicInUse, and callback, when not Nothing, runs once the reply is in.
        Return Me.BeginInvoke("IsEducationTopicInUse", New Object() {educationTopicXml}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndIsEducationTopicInUse(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the request is still running and rethrows any exception it raised, so
        ' errors from the Begin call surface here rather than in BeginIsEducationTopicInUse.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacked the same way as the blocking form: slot 0 cast to String.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub IsEducationTopicInUseAsync(ByVal educationTopicXml As String)
        ' Passing Nothing as userState leaves UserState empty in the completion event, so handlers
        ' cannot tell overlapping calls of this operation apart by it.
        Me.IsEducationTopicInUseAsync(educationTopicXml, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub IsEducationTopicInUseAsync(ByVal educationTopicXml As String, ByVal userState As Object)
        ' The delegate is created on first use and then kept in this field, so later calls reuse
        ' one SendOrPostCallback instead of allocating a new one each time.
        If (Me.IsEducationTopicInUseOperationCompleted Is Nothing) Then
            Me.IsEducationTopicInUseOperationCompleted = AddressOf Me.OnIsEducationTopicInUseOperationCompleted
        End If
        ' InvokeAsync returns at once. The framework later calls the cached delegate through the
        ' synchronization context captured at this point, so on a UI thread the completion event
        ' fires back on that thread. userState is also the value CancelAsync uses to pick the call
        ' to stop.
        Me.InvokeAsync("IsEducationTopicInUse", New Object() {educationTopicXml}, Me.IsEducationTopicInUseOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs once for each IsEducationTopicInUseAsync call that finishes, whether it succeeds, fails
    ''' or is cancelled, and translates the outcome into IsEducationTopicInUseCompleted.
    ''' </summary>
    Private Sub OnIsEducationTopicInUseOperationCompleted(ByVal arg As Object)
        ' If no handler is subscribed when the call finishes, the result and any error are
        ' silently discarded. Subscribe before calling IsEducationTopicInUseAsync so no outcome is
        ' missed.
        If (Not (Me.IsEducationTopicInUseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Cancelled is true when CancelAsync stopped the call. Handlers should check Error and
            ' Cancelled before reading the result.
            RaiseEvent IsEducationTopicInUseCompleted(Me, New IsEducationTopicInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEducationTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function DeleteEducationTopic(ByVal educationTopic As String) As String
        ' The wrapped parameter style names each request child element after the parameter, so
        ' this call sends an element named educationTopic, while IsEducationTopicInUse sends
        ' educationTopicXml. Renaming either parameter changes what the service receives.
        Dim results() As Object = Me.Invoke("DeleteEducationTopic", New Object() {educationTopic})
        ' A Nothing reply passes through CType as a Nothing string, so callers must check before
        ' using it.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginDeleteEducationTopic(ByVal educationTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The IAsyncResult returned here is the only handle to this request and must be kept for
        ' EndDeleteEducationTopic.
        Return Me.BeginInvoke("DeleteEducationTopic", New Object() {educationTopic}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDeleteEducationTopic(ByVal asyncResult As System.IAsyncResult) As String
        ' Calling this before the request finishes blocks the caller. A failed request throws
        ' here, not from BeginDeleteEducationTopic.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DeleteEducationTopicAsync(ByVal educationTopic As String)
        ' Delegates to the two-argument overload with no user state.
        Me.DeleteEducationTopicAsync(educationTopic, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteEducationTopicAsync(ByVal educationTopic As String, ByVal userState As Object)
        ' This check and the assignment after it can race if two threads start their first
        ' DeleteEducationTopicAsync at once. Both would store equivalent delegates, so the field
        ' ends up valid either way.
        If (Me.DeleteEducationTopicOperationCompleted Is Nothing) Then
            Me.DeleteEducationTopicOperationCompleted = AddressOf Me.OnDeleteEducationTopicOperationCompleted
        End If
        ' The callback field passed here is the one just ensured non-Nothing, so completion always
        ' reaches OnDeleteEducationTopicOperationCompleted.
        Me.InvokeAsync("DeleteEducationTopic", New Object() {educationTopic}, Me.DeleteEducationTopicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises DeleteEducationTopicCompleted with the finished call's outcome. It only reads its
    ''' argument and the event field, so it needs no locking.
    ''' </summary>
    Private Sub OnDeleteEducationTopicOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteEducationTopicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event args keep the raw Results array, Error, Cancelled and UserState exactly as
            ' the framework reported them.
            RaiseEvent DeleteEducationTopicCompleted(Me, New DeleteEducationTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute()>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEducationTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveEducationTopic(ByVal educationTopic As String) As String
        ' The two attributes appear here in the other order from the methods above. Attribute
        ' order has no effect, so this request is shaped the same way.
        Dim results() As Object = Me.Invoke("SaveEducationTopic", New Object() {educationTopic})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveEducationTopic(ByVal educationTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same non-blocking start as the other Begin methods. A callback of Nothing is allowed,
        ' and the caller then polls or waits on the returned IAsyncResult.
        Return Me.BeginInvoke("SaveEducationTopic", New Object() {educationTopic}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveEducationTopic(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke must receive the IAsyncResult from BeginSaveEducationTopic on this same client
        ' instance.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveEducationTopicAsync(ByVal educationTopic As String)
        ' Shorthand for starting the save with no user state attached.
        Me.SaveEducationTopicAsync(educationTopic, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveEducationTopicAsync(ByVal educationTopic As String, ByVal userState As Object)
        ' SaveEducationTopicOperationCompleted belongs to this operation alone, so cached
        ' delegates of different operations never mix.
        If (Me.SaveEducationTopicOperationCompleted Is Nothing) Then
            Me.SaveEducationTopicOperationCompleted = AddressOf Me.OnSaveEducationTopicOperationCompleted
        End If
        ' Concurrent saves on one client are distinguished in their completion events only by
        ' userState.
        Me.InvokeAsync("SaveEducationTopic", New Object() {educationTopic}, Me.SaveEducationTopicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the framework completion for SaveEducationTopic into the
    ''' SaveEducationTopicCompleted event.
    ''' </summary>
    Private Sub OnSaveEducationTopicOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveEducationTopicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive this client as the sender, which lets one handler serve several
            ' client instances.
            RaiseEvent SaveEducationTopicCompleted(Me, New SaveEducationTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute()>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteFixedLocationListItem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteFixedLocationListItem(ByVal fixedLocationListItem As String) As String
        ' Sends the item under a request child element named fixedLocationListItem and blocks for
        ' the reply.
        Dim results() As Object = Me.Invoke("DeleteFixedLocationListItem", New Object() {fixedLocationListItem})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginDeleteFixedLocationListItem(ByVal fixedLocationListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pairs with EndDeleteFixedLocationListItem. Passing this IAsyncResult to the End method
        ' of a different operation still calls EndInvoke, but it yields that other call's results.
        Return Me.BeginInvoke("DeleteFixedLocationListItem", New Object() {fixedLocationListItem}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDeleteFixedLocationListItem(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any failure of the request started by BeginDeleteFixedLocationListItem.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DeleteFixedLocationListItemAsync(ByVal fixedLocationListItem As String)
        Me.DeleteFixedLocationListItemAsync(fixedLocationListItem, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteFixedLocationListItemAsync(ByVal fixedLocationListItem As String, ByVal userState As Object)
        ' The completion delegate is bound once and kept for the life of this client object.
        If (Me.DeleteFixedLocationListItemOperationCompleted Is Nothing) Then
            Me.DeleteFixedLocationListItemOperationCompleted = AddressOf Me.OnDeleteFixedLocationListItemOperationCompleted
        End If
        ' The single argument is wrapped in a one-element array, matching the one parameter
        ' declared on DeleteFixedLocationListItem.
        Me.InvokeAsync("DeleteFixedLocationListItem", New Object() {fixedLocationListItem}, Me.DeleteFixedLocationListItemOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Republishes the DeleteFixedLocationListItem completion only when a handler is subscribed, so
    ''' calls finishing with no listener leave no trace.
    ''' </summary>
    Private Sub OnDeleteFixedLocationListItemOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteFixedLocationListItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteFixedLocationListItemCompleted(Me, New DeleteFixedLocationListItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteBFContactTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function DeleteBFContactTopic(ByVal BFContactTopic As String) As String
        ' The request child element is named BFContactTopic with exactly this casing. XML names
        ' are case-sensitive, so changing the parameter's case would break the match with the
        ' service.
        Dim results() As Object = Me.Invoke("DeleteBFContactTopic", New Object() {BFContactTopic})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginDeleteBFContactTopic(ByVal BFContactTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous start of the same BFContactTopic deletion, returning before any network
        ' reply.
        Return Me.BeginInvoke("DeleteBFContactTopic", New Object() {BFContactTopic}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDeleteBFContactTopic(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The returned String can be Nothing when the service returns nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DeleteBFContactTopicAsync(ByVal BFContactTopic As String)
        ' Starts the deletion with no user state.
        Me.DeleteBFContactTopicAsync(BFContactTopic, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteBFContactTopicAsync(ByVal BFContactTopic As String, ByVal userState As Object)
        ' The delegate is created lazily, as for every Async overload here, and reused on every
        ' later call.
        If (Me.DeleteBFContactTopicOperationCompleted Is Nothing) Then
            Me.DeleteBFContactTopicOperationCompleted = AddressOf Me.OnDeleteBFContactTopicOperationCompleted
        End If
        ' Returns immediately. The outcome arrives only through DeleteBFContactTopicCompleted.
        Me.InvokeAsync("DeleteBFContactTopic", New Object() {BFContactTopic}, Me.DeleteBFContactTopicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion bridge for DeleteBFContactTopic. It raises nothing when no handler is attached.
    ''' </summary>
    Private Sub OnDeleteBFContactTopicOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteBFContactTopicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteBFContactTopicCompleted(Me, New DeleteBFContactTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveFixedLocationListItem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function SaveFixedLocationListItem(ByVal fixedLocationListItem As String) As String
        ' Blocks until the service answers the save of fixedLocationListItem, throwing on a fault.
        Dim results() As Object = Me.Invoke("SaveFixedLocationListItem", New Object() {fixedLocationListItem})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveFixedLocationListItem(ByVal fixedLocationListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous form of the save. Keep the IAsyncResult for EndSaveFixedLocationListItem.
        Return Me.BeginInvoke("SaveFixedLocationListItem", New Object() {fixedLocationListItem}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveFixedLocationListItem(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits if necessary, then returns slot 0 of the reply as a String.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveFixedLocationListItemAsync(ByVal fixedLocationListItem As String)
        Me.SaveFixedLocationListItemAsync(fixedLocationListItem, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveFixedLocationListItemAsync(ByVal fixedLocationListItem As String, ByVal userState As Object)
        ' Ensures the cached completion delegate exists before InvokeAsync needs it. Passing a
        ' Nothing delegate would leave no route back to the completion event.
        If (Me.SaveFixedLocationListItemOperationCompleted Is Nothing) Then
            Me.SaveFixedLocationListItemOperationCompleted = AddressOf Me.OnSaveFixedLocationListItemOperationCompleted
        End If
        ' The userState given here comes back unchanged as UserState in
        ' SaveFixedLocationListItemCompleted.
        Me.InvokeAsync("SaveFixedLocationListItem", New Object() {fixedLocationListItem}, Me.SaveFixedLocationListItemOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Translates the finished SaveFixedLocationListItem call into its typed event with the same
    ''' four values.
    ''' </summary>
    Private Sub OnSaveFixedLocationListItemOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveFixedLocationListItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveFixedLocationListItemCompleted(Me, New SaveFixedLocationListItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute()>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBFContactTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveBFContactTopic(ByVal BFContactTopic As String) As String
        ' Sends the BFContactTopic element to the save operation and blocks for the single string
        ' result.
        Dim results() As Object = Me.Invoke("SaveBFContactTopic", New Object() {BFContactTopic})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveBFContactTopic(ByVal BFContactTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin form shares the operation name with the blocking form, so both hit the same
        ' service operation.
        Return Me.BeginInvoke("SaveBFContactTopic", New Object() {BFContactTopic}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveBFContactTopic(ByVal asyncResult As System.IAsyncResult) As String
        ' A request that failed or was aborted throws here when ended.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveBFContactTopicAsync(ByVal BFContactTopic As String)
        ' Shorthand that supplies Nothing for userState.
        Me.SaveBFContactTopicAsync(BFContactTopic, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveBFContactTopicAsync(ByVal BFContactTopic As String, ByVal userState As Object)
        ' First call binds OnSaveBFContactTopicOperationCompleted. Later calls find the field
        ' already set and skip the assignment.
        If (Me.SaveBFContactTopicOperationCompleted Is Nothing) Then
            Me.SaveBFContactTopicOperationCompleted = AddressOf Me.OnSaveBFContactTopicOperationCompleted
        End If
        ' Delivery of the result goes through the cached delegate, then the
        ' SaveBFContactTopicCompleted event.
        Me.InvokeAsync("SaveBFContactTopic", New Object() {BFContactTopic}, Me.SaveBFContactTopicOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises SaveBFContactTopicCompleted once per finished SaveBFContactTopicAsync call when a
    ''' handler is attached.
    ''' </summary>
    Private Sub OnSaveBFContactTopicOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveBFContactTopicCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveBFContactTopicCompleted(Me, New SaveBFContactTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInitialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function SaveInitialContact(ByVal InitialContact As String) As String
        ' The request child element is named InitialContact, matching the parameter's exact
        ' capitalization.
        Dim results() As Object = Me.Invoke("SaveInitialContact", New Object() {InitialContact})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveInitialContact(ByVal InitialContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the InitialContact save without waiting for the reply.
        Return Me.BeginInvoke("SaveInitialContact", New Object() {InitialContact}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveInitialContact(ByVal asyncResult As System.IAsyncResult) As String
        ' Returns the string reply of the call begun by BeginSaveInitialContact, or throws its
        ' error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveInitialContactAsync(ByVal InitialContact As String)
        ' Starts the save without any user state.
        Me.SaveInitialContactAsync(InitialContact, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveInitialContactAsync(ByVal InitialContact As String, ByVal userState As Object)
        ' Lazily binds the completion delegate shared by all SaveInitialContactAsync calls on this
        ' client.
        If (Me.SaveInitialContactOperationCompleted Is Nothing) Then
            Me.SaveInitialContactOperationCompleted = AddressOf Me.OnSaveInitialContactOperationCompleted
        End If
        ' userState travels with this call and is handed back in SaveInitialContactCompleted.
        Me.InvokeAsync("SaveInitialContact", New Object() {InitialContact}, Me.SaveInitialContactOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Surfaces the InitialContact save outcome as SaveInitialContactCompleted for subscribed
    ''' handlers.
    ''' </summary>
    Private Sub OnSaveInitialContactOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveInitialContactCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveInitialContactCompleted(Me, New SaveInitialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute()>  _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllRiskFactorReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAllRiskFactorReferences() As String
        ' New Object(-1) {} has upper bound -1, so it holds zero elements, matching a method with
        ' no parameters. The wrapper element is sent with no children.
        Dim results() As Object = Me.Invoke("GetAllRiskFactorReferences", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetAllRiskFactorReferences(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous form that also sends an empty argument array, since the operation takes no
        ' input.
        Return Me.BeginInvoke("GetAllRiskFactorReferences", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetAllRiskFactorReferences(ByVal asyncResult As System.IAsyncResult) As String
        ' The reply arrives as a single string in slot 0, like every other operation here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetAllRiskFactorReferencesAsync()
        ' Nothing binds to the userState overload, the only one-argument overload of
        ' GetAllRiskFactorReferencesAsync.
        Me.GetAllRiskFactorReferencesAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetAllRiskFactorReferencesAsync(ByVal userState As Object)
        ' The cached delegate for this operation is created on first use.
        If (Me.GetAllRiskFactorReferencesOperationCompleted Is Nothing) Then
            Me.GetAllRiskFactorReferencesOperationCompleted = AddressOf Me.OnGetAllRiskFactorReferencesOperationCompleted
        End If
        ' The same empty argument array is used here, so the asynchronous request body matches the
        ' blocking one.
        Me.InvokeAsync("GetAllRiskFactorReferences", New Object(-1) {}, Me.GetAllRiskFactorReferencesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetAllRiskFactorReferencesCompleted when a handler is attached, carrying the reply in
    ''' the raw Results array.
    ''' </summary>
    Private Sub OnGetAllRiskFactorReferencesOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAllRiskFactorReferencesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAllRiskFactorReferencesCompleted(Me, New GetAllRiskFactorReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteRiskFactorReference", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function DeleteRiskFactorReference(ByVal riskFactorReference As String) As String
        ' Sends the riskFactorReference element to the delete operation and waits for its string
        ' reply.
        Dim results() As Object = Me.Invoke("DeleteRiskFactorReference", New Object() {riskFactorReference})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginDeleteRiskFactorReference(ByVal riskFactorReference As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begins the deletion without blocking. End it with EndDeleteRiskFactorReference.
        Return Me.BeginInvoke("DeleteRiskFactorReference", New Object() {riskFactorReference}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDeleteRiskFactorReference(ByVal asyncResult As System.IAsyncResult) As String
        ' Any error from the deletion is thrown at this point.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DeleteRiskFactorReferenceAsync(ByVal riskFactorReference As String)
        ' Starts the deletion with Nothing as user state.
        Me.DeleteRiskFactorReferenceAsync(riskFactorReference, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteRiskFactorReferenceAsync(ByVal riskFactorReference As String, ByVal userState As Object)
        ' Binds OnDeleteRiskFactorReferenceOperationCompleted once and keeps it for all later
        ' calls.
        If (Me.DeleteRiskFactorReferenceOperationCompleted Is Nothing) Then
            Me.DeleteRiskFactorReferenceOperationCompleted = AddressOf Me.OnDeleteRiskFactorReferenceOperationCompleted
        End If
        ' Returns right away. The outcome is reported only through
        ' DeleteRiskFactorReferenceCompleted.
        Me.InvokeAsync("DeleteRiskFactorReference", New Object() {riskFactorReference}, Me.DeleteRiskFactorReferenceOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion bridge for DeleteRiskFactorReference, silent when nobody is subscribed.
    ''' </summary>
    Private Sub OnDeleteRiskFactorReferenceOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteRiskFactorReferenceCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteRiskFactorReferenceCompleted(Me, New DeleteRiskFactorReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorReference", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    <CompressionSoapExtensionAttribute()>  _
    Public Function SaveRiskFactorReference(ByVal riskFactorReference As String) As String
        ' Saves the riskFactorReference element and blocks until the service answers or throws.
        Dim results() As Object = Me.Invoke("SaveRiskFactorReference", New Object() {riskFactorReference})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveRiskFactorReference(ByVal riskFactorReference As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous form of the save, which pairs with EndSaveRiskFactorReference.
        Return Me.BeginInvoke("SaveRiskFactorReference", New Object() {riskFactorReference}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveRiskFactorReference(ByVal asyncResult As System.IAsyncResult) As String
        ' Returns the reply of the matching Begin call, or rethrows its failure.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveRiskFactorReferenceAsync(ByVal riskFactorReference As String)
        ' Starts the save with no user state.
        Me.SaveRiskFactorReferenceAsync(riskFactorReference, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveRiskFactorReferenceAsync(ByVal riskFactorReference As String, ByVal userState As Object)
        ' Ensures the completion delegate exists before the asynchronous call is issued.
        If (Me.SaveRiskFactorReferenceOperationCompleted Is Nothing) Then
            Me.SaveRiskFactorReferenceOperationCompleted = AddressOf Me.OnSaveRiskFactorReferenceOperationCompleted
        End If
        ' Completion is delivered through the delegate cached in
        ' SaveRiskFactorReferenceOperationCompleted, together with the caller's userState.
        Me.InvokeAsync("SaveRiskFactorReference", New Object() {riskFactorReference}, Me.SaveRiskFactorReferenceOperationCompleted, userState)
    End Sub
    
End Class
End Namespace
