' Client-side SOAP proxy methods that send XML strings or identifiers to a remote participant web
' service and return its string replies. Most operations follow one shape: a blocking call through
' Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based Async pair whose
' completion callback raises a typed Completed event. Each call passes an operation name string to
' the base class, which finds the proxy method carrying the SOAP attributes by that name, so the
' string and the method name must stay in step. Completion delegates are created on first use,
' kept in fields, and reused by later calls of the same operation.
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
        ''' Runs when an InvokeAsync call for SaveMedicalClinic finishes. The base class passes an
        ''' InvokeCompletedEventArgs typed as Object, so it is cast back before its Results, Error,
        ''' Cancelled and UserState are copied into the typed event arguments.
        ''' </summary>
        Private Sub OnSaveMedicalClinicOperationCompleted(ByVal arg As Object)
            ' SaveMedicalClinicCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the SaveMedicalClinicCompleted event. When no handler is attached, no event
            ' arguments are built and the outcome, including any error, is dropped.
            If (Not (Me.SaveMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMedicalClinicCompleted(Me, New SaveMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP attribute fixes the action and the request and response namespaces, and selects
        ''' literal use with wrapped parameters. The XML string therefore travels as one child
        ''' element inside an element named after the operation. The compression attribute is
        ''' applied here, as it is on every synchronous method in this file.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMedicalProvider(ByVal MedicalProviderXml As String) As String
            ' Invoke locates this method's attributes through the name string, serializes the
            ' argument array in order, sends the request and blocks until a reply or fault
            ' arrives. A SOAP fault surfaces as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("SaveMedicalProvider", New Object() {MedicalProviderXml})
            ' Slot zero of the results array holds the operation's return value. CType gives
            ' Nothing when the service returned no string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply arrives, and
        ''' asyncState rides on the returned IAsyncResult for the caller to read.
        ''' </summary>
        Public Function BeginSaveMedicalProvider(ByVal MedicalProviderXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMedicalProvider", New Object() {MedicalProviderXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSaveMedicalProvider. EndInvoke waits if
        ''' the call is still running, and rethrows any error raised during it, so failures show up
        ''' here rather than in the Begin method.
        ''' </summary>
        Public Function EndSaveMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. A handler then receives Nothing in UserState and
        ''' cannot tell this call apart from other calls made the same way.
        ''' </summary>
        Public Overloads Sub SaveMedicalProviderAsync(ByVal MedicalProviderXml As String)
            Me.SaveMedicalProviderAsync(MedicalProviderXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once and reports only through the SaveMedicalProviderCompleted event, not
        ''' through a return value or a caller-supplied callback.
        ''' </summary>
        Public Overloads Sub SaveMedicalProviderAsync(ByVal MedicalProviderXml As String, ByVal userState As Object)
            ' The completion delegate is built once and stored in a field. Later calls reuse that
            ' single delegate instead of allocating a new one each time.
            If (Me.SaveMedicalProviderOperationCompleted Is Nothing) Then
                Me.SaveMedicalProviderOperationCompleted = AddressOf Me.OnSaveMedicalProviderOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completion
            ' callback, and with it the event, runs on the caller's thread when one exists, such
            ' as a UI thread. A userState that is not Nothing must differ from that of every call
            ' still outstanding on this proxy, or the base class rejects the call.
            Me.InvokeAsync("SaveMedicalProvider", New Object() {MedicalProviderXml}, Me.SaveMedicalProviderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveMedicalProviderAsync. It is reached only through the delegate
        ''' cached in SaveMedicalProviderOperationCompleted.
        ''' </summary>
        Private Sub OnSaveMedicalProviderOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMedicalProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed over unopened. Extracting the returned string is
                ' left to the event argument type, which receives Error and Cancelled alongside
                ' it; a handler should check those before reading a result.
                RaiseEvent SaveMedicalProviderCompleted(Me, New SaveMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same two attributes as the other operations, listed in the opposite order. Attribute
        ''' order does not change the message that is sent.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLocalUseCaption(ByVal localUseCaptionXml As String) As String
            ' For example, passing one caption XML string sends it as the only parameter, and the
            ' service's string reply comes back in results(0).
            Dim results() As Object = Me.Invoke("SaveLocalUseCaption", New Object() {localUseCaptionXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array must hold exactly the values, in the same order, that the synchronous
        ''' SaveLocalUseCaption sends. The base class serializes it against that method's parameter
        ''' list.
        ''' </summary>
        Public Function BeginSaveLocalUseCaption(ByVal localUseCaptionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveLocalUseCaption", New Object() {localUseCaptionXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginSaveLocalUseCaption. Passing an IAsyncResult from a different Begin
        ''' call makes the base class read the wrong operation's results.
        ''' </summary>
        Public Function EndSaveLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless shortcut that forwards to the two-argument overload below.
        ''' </summary>
        Public Overloads Sub SaveLocalUseCaptionAsync(ByVal localUseCaptionXml As String)
            Me.SaveLocalUseCaptionAsync(localUseCaptionXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing a distinct userState object for each call, for instance one per caption being
        ''' saved, lets a SaveLocalUseCaptionCompleted handler match each reply to its request.
        ''' Replies can finish in any order.
        ''' </summary>
        Public Overloads Sub SaveLocalUseCaptionAsync(ByVal localUseCaptionXml As String, ByVal userState As Object)
            ' Lazily wires the shared completion delegate on the first asynchronous call only.
            If (Me.SaveLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.SaveLocalUseCaptionOperationCompleted = AddressOf Me.OnSaveLocalUseCaptionOperationCompleted
            End If
            ' The call is queued and this method returns before any network work completes.
            ' Results arrive only through the completion path below.
            Me.InvokeAsync("SaveLocalUseCaption", New Object() {localUseCaptionXml}, Me.SaveLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLocalUseCaptionOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field directly. With no subscriber, the completed call is
            ' discarded silently.
            If (Not (Me.SaveLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data and raises the public event on the context that
                ' InvokeAsync captured.
                RaiseEvent SaveLocalUseCaptionCompleted(Me, New SaveLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations: literal, wrapped, document style, with the
        ''' compression attribute applied.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLocalUseCode(ByVal localUseCodeXml As String) As String
            ' Invoke runs the whole round trip on the calling thread. Called from a UI thread, it
            ' holds that thread until the reply or a timeout.
            Dim results() As Object = Me.Invoke("SaveLocalUseCode", New Object() {localUseCodeXml})
            ' The reply is cast straight to String. The cast succeeds only because the service's
            ' return type is a string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of SaveLocalUseCode. The caller must later call EndSaveLocalUseCode
        ''' with the result to collect the reply or the error.
        ''' </summary>
        Public Function BeginSaveLocalUseCode(ByVal localUseCodeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveLocalUseCode", New Object() {localUseCodeXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the request failed or was aborted, EndInvoke throws instead of returning, so callers
        ''' should guard this line rather than the Begin call.
        ''' </summary>
        Public Function EndSaveLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state, which keeps the call eligible alongside other
        ''' stateless calls.
        ''' </summary>
        Public Overloads Sub SaveLocalUseCodeAsync(ByVal localUseCodeXml As String)
            Me.SaveLocalUseCodeAsync(localUseCodeXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based counterpart of BeginSaveLocalUseCode. Both asynchronous styles may be
        ''' used on the same proxy, but each reports in its own way.
        ''' </summary>
        Public Overloads Sub SaveLocalUseCodeAsync(ByVal localUseCodeXml As String, ByVal userState As Object)
            If (Me.SaveLocalUseCodeOperationCompleted Is Nothing) Then
                Me.SaveLocalUseCodeOperationCompleted = AddressOf Me.OnSaveLocalUseCodeOperationCompleted
            End If
            ' The operation name given here must match the synchronous method's name, because
            ' InvokeAsync uses it to find the SOAP description.
            Me.InvokeAsync("SaveLocalUseCode", New Object() {localUseCodeXml}, Me.SaveLocalUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arg parameter is always the InvokeCompletedEventArgs built by the base class, which
        ''' is why the cast is unguarded.
        ''' </summary>
        Private Sub OnSaveLocalUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is not Nothing when the call failed; UserState echoes the object passed to
                ' SaveLocalUseCodeAsync.
                RaiseEvent SaveLocalUseCodeCompleted(Me, New SaveLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation with one string parameter. The reply is a single string, which the
        ''' callers in this file treat as opaque.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLocalUseCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLocalUseCodes(ByVal captionId As String) As String
            ' The captionId is sent as given. The proxy performs no checking of its own, so an
            ' empty value reaches the service unchanged.
            Dim results() As Object = Me.Invoke("GetLocalUseCodes", New Object() {captionId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLocalUseCodes(ByVal captionId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same parameter array as the synchronous call. Keeping the two consistent keeps both
            ' calling styles sending identical messages.
            Return Me.BeginInvoke("GetLocalUseCodes", New Object() {captionId}, callback, asyncState)
        End Function
        
        Public Function EndGetLocalUseCodes(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the GetLocalUseCodes reply is in, if it is not already.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLocalUseCodesAsync(ByVal captionId As String)
            Me.GetLocalUseCodesAsync(captionId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the same userState to the base class's CancelAsync stops waiting for this call.
        ''' The completed event then reports Cancelled as True.
        ''' </summary>
        Public Overloads Sub GetLocalUseCodesAsync(ByVal captionId As String, ByVal userState As Object)
            If (Me.GetLocalUseCodesOperationCompleted Is Nothing) Then
                Me.GetLocalUseCodesOperationCompleted = AddressOf Me.OnGetLocalUseCodesOperationCompleted
            End If
            ' The cached delegate is passed on every call, so all outstanding GetLocalUseCodes
            ' requests share one completion method and are told apart only by userState.
            Me.InvokeAsync("GetLocalUseCodes", New Object() {captionId}, Me.GetLocalUseCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalUseCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLocalUseCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the raw results array; the first element is the
                ' service's string reply when Error is Nothing.
                RaiseEvent GetLocalUseCodesCompleted(Me, New GetLocalUseCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches captions by agency. The binding matches the other operations, so only the name
        ''' string and the parameter distinguish the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLocalUseCaptions", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLocalUseCaptions(ByVal agencyId As String) As String
            ' agencyId becomes the single wrapped parameter element. A fault or a transport
            ' failure is thrown from this line.
            Dim results() As Object = Me.Invoke("GetLocalUseCaptions", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLocalUseCaptions(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the service; it stays local and is returned on the
            ' IAsyncResult.
            Return Me.BeginInvoke("GetLocalUseCaptions", New Object() {agencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetLocalUseCaptions(ByVal asyncResult As System.IAsyncResult) As String
            ' The results array has the same layout as in the blocking call, so index zero is the
            ' reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLocalUseCaptionsAsync(ByVal agencyId As String)
            Me.GetLocalUseCaptionsAsync(agencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' If a userState already in flight is reused, the base class throws before any request is
        ''' sent.
        ''' </summary>
        Public Overloads Sub GetLocalUseCaptionsAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetLocalUseCaptionsOperationCompleted Is Nothing) Then
                Me.GetLocalUseCaptionsOperationCompleted = AddressOf Me.OnGetLocalUseCaptionsOperationCompleted
            End If
            ' Runs the request on a background path and later posts
            ' OnGetLocalUseCaptionsOperationCompleted to the captured context.
            Me.InvokeAsync("GetLocalUseCaptions", New Object() {agencyId}, Me.GetLocalUseCaptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalUseCaptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLocalUseCaptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with Me as sender, so one handler can serve several proxy instances and
                ' still tell which one finished.
                RaiseEvent GetLocalUseCaptionsCompleted(Me, New GetLocalUseCaptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a program level as a string rather than a number. Any conversion is the service's
        ''' concern.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProgramOrganizations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetProgramOrganizations(ByVal programLevel As String) As String
            ' The name string here must match this method's name exactly. Renaming the method
            ' without changing the string breaks every calling style of this operation.
            Dim results() As Object = Me.Invoke("GetProgramOrganizations", New Object() {programLevel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetProgramOrganizations(ByVal programLevel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetProgramOrganizations. The returned IAsyncResult can also be
            ' waited on through its wait handle instead of using the callback.
            Return Me.BeginInvoke("GetProgramOrganizations", New Object() {programLevel}, callback, asyncState)
        End Function
        
        Public Function EndGetProgramOrganizations(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends only the call that produced asyncResult, and returns its reply or throws its
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProgramOrganizationsAsync(ByVal programLevel As String)
            Me.GetProgramOrganizationsAsync(programLevel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start of GetProgramOrganizations. Subscribe to
        ''' GetProgramOrganizationsCompleted before calling, or the reply is dropped.
        ''' </summary>
        Public Overloads Sub GetProgramOrganizationsAsync(ByVal programLevel As String, ByVal userState As Object)
            If (Me.GetProgramOrganizationsOperationCompleted Is Nothing) Then
                Me.GetProgramOrganizationsOperationCompleted = AddressOf Me.OnGetProgramOrganizationsOperationCompleted
            End If
            ' programLevel is wrapped in a one-element array in the same position as the
            ' synchronous call.
            Me.InvokeAsync("GetProgramOrganizations", New Object() {programLevel}, Me.GetProgramOrganizationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProgramOrganizationsOperationCompleted(ByVal arg As Object)
            ' No subscriber at completion time means the handler exits without raising anything.
            If (Not (Me.GetProgramOrganizationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProgramOrganizationsCompleted(Me, New GetProgramOrganizationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Location lookup keyed by program id, reached through the same generic invoke path as
        ''' every other synchronous method here.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyProgramLocations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgencyProgramLocations(ByVal programId As String) As String
            ' Example: GetAgencyProgramLocations with a program id string sends one element
            ' carrying that id and returns the reply string from results(0).
            Dim results() As Object = Me.Invoke("GetAgencyProgramLocations", New Object() {programId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgencyProgramLocations(ByVal programId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the operation name with the synchronous method so both resolve to the same
            ' SOAP description.
            Return Me.BeginInvoke("GetAgencyProgramLocations", New Object() {programId}, callback, asyncState)
        End Function
        
        Public Function EndGetAgencyProgramLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the agency location reply is ready, then casts slot zero.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAgencyProgramLocationsAsync(ByVal programId As String)
            Me.GetAgencyProgramLocationsAsync(programId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Kept separate from GetClinicProgramLocationsAsync. Each operation has its own delegate
        ''' field and event, so their completions never mix.
        ''' </summary>
        Public Overloads Sub GetAgencyProgramLocationsAsync(ByVal programId As String, ByVal userState As Object)
            If (Me.GetAgencyProgramLocationsOperationCompleted Is Nothing) Then
                Me.GetAgencyProgramLocationsOperationCompleted = AddressOf Me.OnGetAgencyProgramLocationsOperationCompleted
            End If
            ' The completion is routed through GetAgencyProgramLocationsOperationCompleted, set up
            ' on the line above the first time through.
            Me.InvokeAsync("GetAgencyProgramLocations", New Object() {programId}, Me.GetAgencyProgramLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgencyProgramLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAgencyProgramLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values unchanged into the operation-specific argument
                ' type.
                RaiseEvent GetAgencyProgramLocationsCompleted(Me, New GetAgencyProgramLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The clinic counterpart of GetAgencyProgramLocations: same parameter type, a different
        ''' operation name and action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicProgramLocations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClinicProgramLocations(ByVal programId As String) As String
            ' Only the name string distinguishes this request from the agency lookup, so a
            ' copy-edit error here would silently call the wrong operation.
            Dim results() As Object = Me.Invoke("GetClinicProgramLocations", New Object() {programId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetClinicProgramLocations(ByVal programId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately; the reply is collected with EndGetClinicProgramLocations.
            Return Me.BeginInvoke("GetClinicProgramLocations", New Object() {programId}, callback, asyncState)
        End Function
        
        Public Function EndGetClinicProgramLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the clinic lookup is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetClinicProgramLocationsAsync(ByVal programId As String)
            Me.GetClinicProgramLocationsAsync(programId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant. The reply arrives through GetClinicProgramLocationsCompleted.
        ''' </summary>
        Public Overloads Sub GetClinicProgramLocationsAsync(ByVal programId As String, ByVal userState As Object)
            If (Me.GetClinicProgramLocationsOperationCompleted Is Nothing) Then
                Me.GetClinicProgramLocationsOperationCompleted = AddressOf Me.OnGetClinicProgramLocationsOperationCompleted
            End If
            ' Sends programId as the single parameter and routes completion through the cached
            ' delegate.
            Me.InvokeAsync("GetClinicProgramLocations", New Object() {programId}, Me.GetClinicProgramLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClinicProgramLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClinicProgramLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the clinic event with the base class's completion data.
                RaiseEvent GetClinicProgramLocationsCompleted(Me, New GetClinicProgramLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four strings naming a database server, a database, a user id and a password. They
        ''' are sent to the service as ordinary parameters in the SOAP body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForMissingLADCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForMissingLADCodes(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' The array order must match the method's parameter order. Wrapped literal
            ' serialization pairs values with parameter elements by position, so swapping two
            ' entries sends each value under the wrong element name.
            Dim results() As Object = Me.Invoke("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckForMissingLADCodes(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-element array as the synchronous call, followed by the callback
            ' and state.
            Return Me.BeginInvoke("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
        Public Function EndCheckForMissingLADCodes(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's string reply once the check has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all four connection values unchanged and supplies Nothing as the state.
        ''' </summary>
        Public Overloads Sub CheckForMissingLADCodesAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            Me.CheckForMissingLADCodesAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four strings are placed in the array below in the same order as in the synchronous
        ''' call.
        ''' </summary>
        Public Overloads Sub CheckForMissingLADCodesAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            If (Me.CheckForMissingLADCodesOperationCompleted Is Nothing) Then
                Me.CheckForMissingLADCodesOperationCompleted = AddressOf Me.OnCheckForMissingLADCodesOperationCompleted
            End If
            ' The connection values are bound into the request when the call starts; changing the
            ' caller's variables afterward does not affect it.
            Me.InvokeAsync("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password}, Me.CheckForMissingLADCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForMissingLADCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForMissingLADCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context with the check's results, error and cancellation
                ' flag.
                RaiseEvent CheckForMissingLADCodesCompleted(Me, New CheckForMissingLADCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four connection parameters as CheckForMissingLADCodes, in the same order, sent to a
        ''' different operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetUSDAData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUSDAData(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' Blocks for the whole round trip, so callers that can wait a long time may prefer the
            ' asynchronous forms.
            Dim results() As Object = Me.Invoke("GetUSDAData", New Object() {databaseServer, databaseName, userId, password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUSDAData(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The parameter array must stay in the same order as the synchronous call's.
            Return Me.BeginInvoke("GetUSDAData", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
        Public Function EndGetUSDAData(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the GetUSDAData reply, or rethrows the failure of that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUSDADataAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            Me.GetUSDADataAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through GetUSDADataCompleted. The userState rule is the same as for every Async
        ''' method here: it must be unique among outstanding calls unless it is Nothing.
        ''' </summary>
        Public Overloads Sub GetUSDADataAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetUSDADataOperationCompleted Is Nothing) Then
                Me.GetUSDADataOperationCompleted = AddressOf Me.OnGetUSDADataOperationCompleted
            End If
            ' Queues the request with the cached completion delegate and returns without waiting.
            Me.InvokeAsync("GetUSDAData", New Object() {databaseServer, databaseName, userId, password}, Me.GetUSDADataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUSDADataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUSDADataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw completion values to the typed event arguments and raises
                ' GetUSDADataCompleted.
                RaiseEvent GetUSDADataCompleted(Me, New GetUSDADataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries the same binding and the same four connection parameters as the other database
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckUSDADatabase", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckUSDADatabase(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' Sends the four strings by position and blocks until the service's string reply or a
            ' fault arrives.
            Dim results() As Object = Me.Invoke("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password})
            ' Index zero is the reply. CType yields Nothing when the service returns none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts CheckUSDADatabase without blocking. The returned IAsyncResult identifies this
        ''' call for whatever completes it.
        ''' </summary>
        Public Function BeginCheckUSDADatabase(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
