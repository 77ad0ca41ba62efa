' Client proxy for a remote SOAP service, built on the framework's SoapHttpClientProtocol,
' covering deletes and saves of organizations, medical clinics and providers, education topics,
' fixed-location list items, breastfeeding-style contact topics and initial contacts, plus an
' in-use check for education topics. Every argument and every reply is a plain string passed
' through untouched. Most operations come in three shapes: a blocking call through Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async overload whose private
' completion handler turns the base class's callback into a public Completed event. Shared state
' is the per-operation callback delegate fields, the event backing fields and the base class's
' connection settings such as Url.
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
        ''' Completion callback for the EditProgram event-based call; the base class calls it once
        ''' the request has finished, failed or been cancelled.
        ''' </summary>
        Private Sub OnEditProgramOperationCompleted(ByVal arg As Object)
            ' EditProgramCompletedEvent is the backing field VB creates for the
            ' EditProgramCompleted event; it is Nothing while no handler is attached, so no
            ' event-args object is built for an unobserved call.
            If (Not (Me.EditProgramCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to this callback, so the
                ' cast holds; wiring this handler to any other source would make it throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' gets back the exact userState given to the Async overload and can match the
                ' event to its call.
                RaiseEvent EditProgramCompleted(Me, New EditProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrganization(ByVal organizationId As String) As String
            ' Invoke finds the proxy method by this name, so the string must match the declared
            ' function name. It builds a literal, wrapped SOAP request from the attribute's action
            ' and namespaces, posts it to Url and blocks until the reply arrives. SOAP faults
            ' surface as SoapException and transport failures as WebException; nothing is caught
            ' here.
            Dim results() As Object = Me.Invoke("DeleteOrganization", New Object() {organizationId})
            ' The array holds the return value first, followed by any ByRef values; there are
            ' none, so index 0 is the only entry. A reply that carries no value leaves it Nothing,
            ' and the cast then returns Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOrganization(ByVal organizationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the server; the callback runs on a worker thread
            ' when the reply arrives, and asyncState is handed back through
            ' IAsyncResult.AsyncState.
            Return Me.BeginInvoke("DeleteOrganization", New Object() {organizationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOrganization(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call is still running, then rethrows any fault or transport error it
            ' hit. Pass only the IAsyncResult from BeginDeleteOrganization, and call End once for
            ' each Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal organizationId As String)
            ' With Nothing as userState the caller cannot single this call out for CancelAsync,
            ' and the completed event reports UserState as Nothing.
            Me.DeleteOrganizationAsync(organizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal organizationId As String, ByVal userState As Object)
            ' The delegate is created on the first event-based call and kept in the field, so
            ' every later DeleteOrganization call on this proxy reuses the same instance.
            If (Me.DeleteOrganizationOperationCompleted Is Nothing) Then
                ' Binds the private handler below; that handler is what turns the base-class
                ' completion into the public DeleteOrganizationCompleted event.
                Me.DeleteOrganizationOperationCompleted = AddressOf Me.OnDeleteOrganizationOperationCompleted
            End If
            ' InvokeAsync returns at once and captures the caller's synchronization context, so
            ' the callback is posted back to it; under Windows Forms that means the UI thread. A
            ' non-null userState must be unique among calls still outstanding on this proxy, or
            ' the base class throws ArgumentException.
            Me.InvokeAsync("DeleteOrganization", New Object() {organizationId}, Me.DeleteOrganizationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a DeleteOrganization event-based call ends, whether it succeeded, faulted or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnDeleteOrganizationOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the call started still receive this event, because the
            ' backing field is read only at completion time.
            If (Not (Me.DeleteOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is set or Cancelled is True, no usable reply came back, so handlers
                ' should test those two values before reading the returned string.
                RaiseEvent DeleteOrganizationCompleted(Me, New DeleteOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteMedicalClinic(ByVal MedicalClinicId As String) As String
            ' In a wrapped, literal call the parameter name becomes the request element name, so
            ' DeleteMedicalClinic("42") sends an element named MedicalClinicId holding 42 inside a
            ' DeleteMedicalClinic wrapper. Renaming the parameter changes what goes on the wire.
            Dim results() As Object = Me.Invoke("DeleteMedicalClinic", New Object() {MedicalClinicId})
            ' The attributes on this method are listed in a different order from the delete above;
            ' attribute order has no effect, so the two behave alike.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMedicalClinic(ByVal MedicalClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke uses the same method metadata as the blocking call, so the request on
            ' the wire is identical; only the waiting moves to the callback or to
            ' EndDeleteMedicalClinic.
            Return Me.BeginInvoke("DeleteMedicalClinic", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling End before the call finishes ties up the calling thread until it does, which
            ' removes the benefit of starting with Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the reply carries no value, just as the blocking call does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalClinicAsync(ByVal MedicalClinicId As String)
            ' Equivalent to calling the two-argument overload with no state; only one such
            ' stateless call can be told apart by its handler.
            Me.DeleteMedicalClinicAsync(MedicalClinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalClinicAsync(ByVal MedicalClinicId As String, ByVal userState As Object)
            ' Null-checking before assigning keeps a single delegate per operation instead of
            ' allocating one on every call.
            If (Me.DeleteMedicalClinicOperationCompleted Is Nothing) Then
                Me.DeleteMedicalClinicOperationCompleted = AddressOf Me.OnDeleteMedicalClinicOperationCompleted
            End If
            ' The argument array is built fresh for each call, so changing MedicalClinicId
            ' afterward does not alter the request already queued.
            Me.InvokeAsync("DeleteMedicalClinic", New Object() {MedicalClinicId}, Me.DeleteMedicalClinicOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class invokes this through the delegate stored in
        ''' DeleteMedicalClinicOperationCompleted, on the context captured when the call began.
        ''' </summary>
        Private Sub OnDeleteMedicalClinicOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler attached to several
                ' proxies can tell which proxy finished.
                RaiseEvent DeleteMedicalClinicCompleted(Me, New DeleteMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMedicalProvider(ByVal MedicalProviderId As String) As String
            ' Sends the single MedicalProviderId string as the request element of the same name
            ' and blocks; any exception from the exchange reaches the caller unwrapped.
            Dim results() As Object = Me.Invoke("DeleteMedicalProvider", New Object() {MedicalProviderId})
            ' Empty-string and Nothing replies pass through as they are; no check on the content
            ' of the reply happens here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMedicalProvider(ByVal MedicalProviderId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each Begin call is a separate request; two overlapping deletes of the same provider
            ' id both go to the server.
            Return Me.BeginInvoke("DeleteMedicalProvider", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures raised while the request ran are rethrown here rather than in
            ' BeginDeleteMedicalProvider.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalProviderAsync(ByVal MedicalProviderId As String)
            ' Delegates to the stateful overload so the callback wiring exists in only one place.
            Me.DeleteMedicalProviderAsync(MedicalProviderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalProviderAsync(ByVal MedicalProviderId As String, ByVal userState As Object)
            ' The field is per proxy instance; a new proxy starts with Nothing and creates its own
            ' delegate on first use.
            If (Me.DeleteMedicalProviderOperationCompleted Is Nothing) Then
                Me.DeleteMedicalProviderOperationCompleted = AddressOf Me.OnDeleteMedicalProviderOperationCompleted
            End If
            ' Returns before the server answers; the outcome arrives only through
            ' DeleteMedicalProviderCompleted.
            Me.InvokeAsync("DeleteMedicalProvider", New Object() {MedicalProviderId}, Me.DeleteMedicalProviderOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMedicalProviderOperationCompleted(ByVal arg As Object)
            ' With no handler attached the result of the call is discarded, even if it failed.
            If (Not (Me.DeleteMedicalProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel inside the event args instead of being thrown,
                ' because no caller is waiting on the stack when the call ends.
                RaiseEvent DeleteMedicalProviderCompleted(Me, New DeleteMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsEducationTopicInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function IsEducationTopicInUse(ByVal educationTopicXml As String) As String
            ' The argument is named educationTopicXml, but it goes out as an ordinary string; any
            ' markup in it is escaped as text instead of being embedded as XML.
            Dim results() As Object = Me.Invoke("IsEducationTopicInUse", New Object() {educationTopicXml})
            ' The in-use answer comes back as a string, not a Boolean; its format is defined by
            ' the service, and nothing here parses it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsEducationTopicInUse(ByVal educationTopicXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument layout as the blocking
            ' IsEducationTopicInUse, so both paths reach the same service method.
            Return Me.BeginInvoke("IsEducationTopicInUse", New Object() {educationTopicXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsEducationTopicInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Only an IAsyncResult returned by BeginIsEducationTopicInUse belongs here; a result
            ' from another Begin method of this proxy yields that operation's reply instead.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsEducationTopicInUseAsync(ByVal educationTopicXml As String)
            ' Passes Nothing as state, so the completed event cannot tell this check apart from
            ' another stateless one still running.
            Me.IsEducationTopicInUseAsync(educationTopicXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsEducationTopicInUseAsync(ByVal educationTopicXml As String, ByVal userState As Object)
            ' Same lazy delegate setup as the other operations; each operation has its own field,
            ' so handlers for different operations never mix.
            If (Me.IsEducationTopicInUseOperationCompleted Is Nothing) Then
                Me.IsEducationTopicInUseOperationCompleted = AddressOf Me.OnIsEducationTopicInUseOperationCompleted
            End If
            ' When the check and a later delete run as separate event-based calls, their
            ' completions can arrive in either order, because each request is independent.
            Me.InvokeAsync("IsEducationTopicInUse", New Object() {educationTopicXml}, Me.IsEducationTopicInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsEducationTopicInUseOperationCompleted(ByVal arg As Object)
            ' A handler must be attached before the call completes to see the result; attaching it
            ' afterward misses this completion.
            If (Not (Me.IsEducationTopicInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the raw Results array, the same array whose first element
                ' the blocking form returns.
                RaiseEvent IsEducationTopicInUseCompleted(Me, New IsEducationTopicInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEducationTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteEducationTopic(ByVal educationTopic As String) As String
            ' Sends the educationTopic string under an element of that name; renaming the
            ' parameter changes that element name.
            Dim results() As Object = Me.Invoke("DeleteEducationTopic", New Object() {educationTopic})
            ' Whatever string the service returns is handed back as it came; this layer gives no
            ' success or failure meaning to it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteEducationTopic(ByVal educationTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a different thread from the caller, so any UI work done from
            ' it needs to be marshalled back.
            Return Me.BeginInvoke("DeleteEducationTopic", New Object() {educationTopic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteEducationTopic(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions raised by the exchange surface here and not inside the callback passed to
            ' BeginDeleteEducationTopic.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationTopicAsync(ByVal educationTopic As String)
            ' Stateless form; use the two-argument overload with a distinct object to run several
            ' deletes at once and tell them apart.
            Me.DeleteEducationTopicAsync(educationTopic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationTopicAsync(ByVal educationTopic As String, ByVal userState As Object)
            ' Creating the delegate at most once per proxy avoids a new allocation for every
            ' event-based delete.
            If (Me.DeleteEducationTopicOperationCompleted Is Nothing) Then
                Me.DeleteEducationTopicOperationCompleted = AddressOf Me.OnDeleteEducationTopicOperationCompleted
            End If
            ' InvokeAsync queues the request and returns; the outcome comes only through
            ' DeleteEducationTopicCompleted.
            Me.InvokeAsync("DeleteEducationTopic", New Object() {educationTopic}, Me.DeleteEducationTopicOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEducationTopicOperationCompleted(ByVal arg As Object)
            ' Reads the backing field at completion time, so handler lists changed while the call
            ' ran are honored.
            If (Not (Me.DeleteEducationTopicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True only when CancelAsync was called with this call's userState
                ' before it finished.
                RaiseEvent DeleteEducationTopicCompleted(Me, New DeleteEducationTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEducationTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEducationTopic(ByVal educationTopic As String) As String
            ' Save and delete of an education topic share the same argument type, so the operation
            ' name chosen here is the only thing that decides which server action runs.
            Dim results() As Object = Me.Invoke("SaveEducationTopic", New Object() {educationTopic})
            ' A save reply is returned as an unparsed string, exactly as the server sent it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEducationTopic(ByVal educationTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request as SaveEducationTopic; the reply is read later through
            ' EndSaveEducationTopic.
            Return Me.BeginInvoke("SaveEducationTopic", New Object() {educationTopic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEducationTopic(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveEducationTopic; EndInvoke recovers this
            ' operation's method from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEducationTopicAsync(ByVal educationTopic As String)
            ' Forwards with Nothing as state, so this save cannot be cancelled on its own through
            ' CancelAsync.
            Me.SaveEducationTopicAsync(educationTopic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEducationTopicAsync(ByVal educationTopic As String, ByVal userState As Object)
            ' On a second save from the same proxy the field is already set, so the existing
            ' delegate is reused.
            If (Me.SaveEducationTopicOperationCompleted Is Nothing) Then
                Me.SaveEducationTopicOperationCompleted = AddressOf Me.OnSaveEducationTopicOperationCompleted
            End If
            ' Overlapping event-based saves need distinct non-null userState objects, or the base
            ' class rejects the second one with ArgumentException.
            Me.InvokeAsync("SaveEducationTopic", New Object() {educationTopic}, Me.SaveEducationTopicOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEducationTopicOperationCompleted(ByVal arg As Object)
            ' No SaveEducationTopicCompleted handler means the result is dropped without notice.
            If (Not (Me.SaveEducationTopicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy; UserState is whatever the caller passed to
                ' SaveEducationTopicAsync.
                RaiseEvent SaveEducationTopicCompleted(Me, New SaveEducationTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteFixedLocationListItem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteFixedLocationListItem(ByVal fixedLocationListItem As String) As String
            ' The fixedLocationListItem string is sent as it is; the proxy adds no id checks or
            ' range checks before posting.
            Dim results() As Object = Me.Invoke("DeleteFixedLocationListItem", New Object() {fixedLocationListItem})
            ' Returns element 0 of the reply; Nothing is possible when the response holds no
            ' return element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteFixedLocationListItem(ByVal fixedLocationListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete on the base class's asynchronous path and returns the handle that
            ' EndDeleteFixedLocationListItem needs.
            Return Me.BeginInvoke("DeleteFixedLocationListItem", New Object() {fixedLocationListItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteFixedLocationListItem(ByVal asyncResult As System.IAsyncResult) As String
            ' The same exceptions the blocking form would throw come out here once the call has
            ' finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteFixedLocationListItemAsync(ByVal fixedLocationListItem As String)
            ' Stateless call; the resulting event carries Nothing as UserState.
            Me.DeleteFixedLocationListItemAsync(fixedLocationListItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFixedLocationListItemAsync(ByVal fixedLocationListItem As String, ByVal userState As Object)
            ' Keeps one completion delegate per proxy for this operation.
            If (Me.DeleteFixedLocationListItemOperationCompleted Is Nothing) Then
                Me.DeleteFixedLocationListItemOperationCompleted = AddressOf Me.OnDeleteFixedLocationListItemOperationCompleted
            End If
            ' Completion is posted to the context captured here, not to whatever thread handles
            ' the network reply.
            Me.InvokeAsync("DeleteFixedLocationListItem", New Object() {fixedLocationListItem}, Me.DeleteFixedLocationListItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFixedLocationListItemOperationCompleted(ByVal arg As Object)
            ' Skips event-args construction when nobody listens.
            If (Not (Me.DeleteFixedLocationListItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed over whole; the event-args class decides how it is
                ' read.
                RaiseEvent DeleteFixedLocationListItemCompleted(Me, New DeleteFixedLocationListItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteBFContactTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteBFContactTopic(ByVal BFContactTopic As String) As String
            ' The parameter name BFContactTopic becomes the request element name, case included,
            ' so changing its casing alters the message.
            Dim results() As Object = Me.Invoke("DeleteBFContactTopic", New Object() {BFContactTopic})
            ' The cast tolerates a Nothing element; a non-string value would be converted under
            ' the file's Option Strict Off.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteBFContactTopic(ByVal BFContactTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation name as the blocking delete, so both paths reach the same remote
            ' action.
            Return Me.BeginInvoke("DeleteBFContactTopic", New Object() {BFContactTopic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteBFContactTopic(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, then returns the reply or rethrows the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBFContactTopicAsync(ByVal BFContactTopic As String)
            ' Delegates to the stateful overload with no state object.
            Me.DeleteBFContactTopicAsync(BFContactTopic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBFContactTopicAsync(ByVal BFContactTopic As String, ByVal userState As Object)
            ' The delegate field for this operation starts as Nothing on each new proxy.
            If (Me.DeleteBFContactTopicOperationCompleted Is Nothing) Then
                Me.DeleteBFContactTopicOperationCompleted = AddressOf Me.OnDeleteBFContactTopicOperationCompleted
            End If
            ' Returns right away; the result is reported only through
            ' DeleteBFContactTopicCompleted.
            Me.InvokeAsync("DeleteBFContactTopic", New Object() {BFContactTopic}, Me.DeleteBFContactTopicOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBFContactTopicOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteBFContactTopicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler intact, so failures must be checked there,
                ' since nothing is thrown to the code that started the call.
                RaiseEvent DeleteBFContactTopicCompleted(Me, New DeleteBFContactTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveFixedLocationListItem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveFixedLocationListItem(ByVal fixedLocationListItem As String) As String
            ' Save and delete of a fixed-location list item take the same string argument; the
            ' action name sent to the server tells them apart.
            Dim results() As Object = Me.Invoke("SaveFixedLocationListItem", New Object() {fixedLocationListItem})
            ' The reply is returned without inspection.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFixedLocationListItem(ByVal fixedLocationListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs only with EndSaveFixedLocationListItem.
            Return Me.BeginInvoke("SaveFixedLocationListItem", New Object() {fixedLocationListItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFixedLocationListItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault the save hit while running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFixedLocationListItemAsync(ByVal fixedLocationListItem As String)
            ' Stateless form of the event-based save.
            Me.SaveFixedLocationListItemAsync(fixedLocationListItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFixedLocationListItemAsync(ByVal fixedLocationListItem As String, ByVal userState As Object)
            ' The delegate is set up once and shared by every later save on this proxy.
            If (Me.SaveFixedLocationListItemOperationCompleted Is Nothing) Then
                Me.SaveFixedLocationListItemOperationCompleted = AddressOf Me.OnSaveFixedLocationListItemOperationCompleted
            End If
            ' Two saves running at once need distinct userState objects, or the base class throws
            ' ArgumentException.
            Me.InvokeAsync("SaveFixedLocationListItem", New Object() {fixedLocationListItem}, Me.SaveFixedLocationListItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFixedLocationListItemOperationCompleted(ByVal arg As Object)
            ' An event with no handlers causes no work at completion.
            If (Not (Me.SaveFixedLocationListItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender and state let one handler serve several proxies or several saves.
                RaiseEvent SaveFixedLocationListItemCompleted(Me, New SaveFixedLocationListItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBFContactTopic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBFContactTopic(ByVal BFContactTopic As String) As String
            ' Sends BFContactTopic under the element of that name and blocks until the server
            ' replies.
            Dim results() As Object = Me.Invoke("SaveBFContactTopic", New Object() {BFContactTopic})
            ' The string comes back exactly as the service returned it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBFContactTopic(ByVal BFContactTopic As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult whose AsyncState is the asyncState passed in.
            Return Me.BeginInvoke("SaveBFContactTopic", New Object() {BFContactTopic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBFContactTopic(ByVal asyncResult As System.IAsyncResult) As String
            ' Call once per Begin with the matching handle.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBFContactTopicAsync(ByVal BFContactTopic As String)
            ' Forwards with no state object.
            Me.SaveBFContactTopicAsync(BFContactTopic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBFContactTopicAsync(ByVal BFContactTopic As String, ByVal userState As Object)
            ' Lazy setup of the save-contact-topic callback, reused across calls.
            If (Me.SaveBFContactTopicOperationCompleted Is Nothing) Then
                Me.SaveBFContactTopicOperationCompleted = AddressOf Me.OnSaveBFContactTopicOperationCompleted
            End If
            ' The event-based save; its result arrives through SaveBFContactTopicCompleted.
            Me.InvokeAsync("SaveBFContactTopic", New Object() {BFContactTopic}, Me.SaveBFContactTopicOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBFContactTopicOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBFContactTopicCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class passes InvokeCompletedEventArgs to every
                ' completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBFContactTopicCompleted(Me, New SaveBFContactTopicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInitialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveInitialContact(ByVal InitialContact As String) As String
            ' Sends the InitialContact string as one wrapped element and blocks; errors propagate
            ' to the caller.
            Dim results() As Object = Me.Invoke("SaveInitialContact", New Object() {InitialContact})
            ' Element 0 is the service's return value, or Nothing when none was sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInitialContact(ByVal InitialContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The non-blocking form of SaveInitialContact; read the reply with
            ' EndSaveInitialContact.
            Return Me.BeginInvoke("SaveInitialContact", New Object() {InitialContact}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInitialContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish if needed and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInitialContactAsync(ByVal InitialContact As String)
            ' Passes Nothing as state to the two-argument overload.
            Me.SaveInitialContactAsync(InitialContact, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInitialContactAsync(ByVal InitialContact As String, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused.
            If (Me.SaveInitialContactOperationCompleted Is Nothing) Then
                Me.SaveInitialContactOperationCompleted = AddressOf Me.OnSaveInitialContactOperationCompleted
            End If
            ' The outcome of the save is reported through the handler bound just above, on the
            ' context captured when this call starts.
            Me.InvokeAsync("SaveInitialContact", New Object() {InitialContact}, Me.SaveInitialContactOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
