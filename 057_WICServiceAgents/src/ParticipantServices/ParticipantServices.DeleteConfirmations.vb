' These are client-side proxy methods on a class derived from SoapHttpClientProtocol. Each remote
' operation is offered in three call shapes: a blocking call, a Begin/End pair, and an event-based
' Async overload with a completion handler. Every path packs its string arguments into an object
' array in the order of the blocking method's parameters. Invoke, BeginInvoke or InvokeAsync then
' sends them as a wrapped literal document, using the SOAP attribute found on the blocking method
' with that name, and the first reply value is cast back to String. In the event path, each Async
' overload caches one callback delegate per operation in an instance field. InvokeAsync calls that
' delegate when the reply arrives, and the matching On...Completed handler repackages
' InvokeCompletedEventArgs into the operation's own event args and raises the Completed event. A
' Begin call must be finished by the End method of the same operation on the same proxy instance.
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
        ''' Completion handler that InvokeAsync calls once the GetAgencyProgramLocations request
        ''' ends, whether by reply, failure or cancellation, with an InvokeCompletedEventArgs passed
        ''' as Object.
        ''' </summary>
        Private Sub OnGetAgencyProgramLocationsOperationCompleted(ByVal arg As Object)
            ' GetAgencyProgramLocationsCompletedEvent is the backing field Visual Basic creates
            ' for the GetAgencyProgramLocationsCompleted event. It is Nothing when no handler is
            ' attached, and then the outcome, including any error, is dropped without notice.
            If (Not (Me.GetAgencyProgramLocationsCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for calls started through the Async overloads.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged. A handler can then tell
                ' failure or cancellation from success, and match the reply to the userState given
                ' when the call started.
                RaiseEvent GetAgencyProgramLocationsCompleted(Me, New GetAgencyProgramLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicProgramLocations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetClinicProgramLocations(ByVal programId As String) As String
            ' Invoke blocks until the reply arrives. It finds the SOAP metadata by this name
            ' string, so the string must match this method's own name. A SOAP fault surfaces here
            ' as a SoapException instead of a return value.
            Dim results() As Object = Me.Invoke("GetClinicProgramLocations", New Object() {programId})
            ' results(0) is the operation's return value. If the reply carries no value, it is
            ' Nothing, and CType then yields Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClinicProgramLocations(ByVal programId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking and returns at once. This method has no SOAP
            ' attribute of its own; it borrows the metadata of GetClinicProgramLocations through
            ' the name string. asyncState comes back as the IAsyncResult's AsyncState.
            Return Me.BeginInvoke("GetClinicProgramLocations", New Object() {programId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClinicProgramLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' Expects the IAsyncResult returned by BeginGetClinicProgramLocations on this same
            ' proxy. EndInvoke waits if the call is still pending and rethrows any fault or
            ' transport error, so asynchronous failures appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClinicProgramLocationsAsync(ByVal programId As String)
            ' Passing Nothing as userState makes the completed event's UserState Nothing, so
            ' callers with several of these calls in flight cannot tell the replies apart by
            ' state.
            Me.GetClinicProgramLocationsAsync(programId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClinicProgramLocationsAsync(ByVal programId As String, ByVal userState As Object)
            ' The delegate is created on first use and cached in this per-instance field, so later
            ' calls reuse the same SendOrPostCallback. Two racing first calls would simply store
            ' equivalent delegates.
            If (Me.GetClinicProgramLocationsOperationCompleted Is Nothing) Then
                Me.GetClinicProgramLocationsOperationCompleted = AddressOf Me.OnGetClinicProgramLocationsOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply is in, it runs the cached delegate
            ' through the synchronization context captured at this call, so a UI caller receives
            ' the completed event on its own thread. userState is also the token CancelAsync uses
            ' to find this call.
            Me.InvokeAsync("GetClinicProgramLocations", New Object() {programId}, Me.GetClinicProgramLocationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when GetClinicProgramLocationsAsync finishes. Attach handlers to
        ''' GetClinicProgramLocationsCompleted before starting the call, because a completion with
        ''' no handler is discarded.
        ''' </summary>
        Private Sub OnGetClinicProgramLocationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClinicProgramLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is set or Cancelled is true, the Results array holds no usable return
                ' value, so handlers should test those two first.
                RaiseEvent GetClinicProgramLocationsCompleted(Me, New GetClinicProgramLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForMissingLADCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function CheckForMissingLADCodes(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' The four values sit in the same order as this method's parameters. Invoke pairs
            ' array slots with parameters by position and writes each under its parameter name
            ' inside the wrapped request element. Swapping two entries would, for example, send
            ' the userId under databaseName.
            Dim results() As Object = Me.Invoke("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password})
            ' The reply string is returned as received; nothing on this side parses or checks it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckForMissingLADCodes(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-slot array as CheckForMissingLADCodes. The name string ties
            ' this call to that method's SOAP attribute, so both must change together if the
            ' operation is renamed.
            Return Me.BeginInvoke("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckForMissingLADCodes(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginCheckForMissingLADCodes completes, then
            ' returns its single string or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckForMissingLADCodesAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            ' Forwards to the five-argument overload with Nothing as userState, so the lazy
            ' delegate setup lives in one place.
            Me.CheckForMissingLADCodesAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckForMissingLADCodesAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            ' Each operation has its own cached callback field. Completion of this call is
            ' therefore routed to OnCheckForMissingLADCodesOperationCompleted and not to another
            ' operation's handler.
            If (Me.CheckForMissingLADCodesOperationCompleted Is Nothing) Then
                Me.CheckForMissingLADCodesOperationCompleted = AddressOf Me.OnCheckForMissingLADCodesOperationCompleted
            End If
            ' Uses the same argument order as the blocking method. The completion handler runs
            ' later, through the synchronization context captured at this call.
            Me.InvokeAsync("CheckForMissingLADCodes", New Object() {databaseServer, databaseName, userId, password}, Me.CheckForMissingLADCodesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckForMissingLADCodesCompleted only when a handler is attached. Failures arrive
        ''' through the event args' Error rather than as thrown exceptions, so handlers must check
        ''' Error and Cancelled before reading the result.
        ''' </summary>
        Private Sub OnCheckForMissingLADCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForMissingLADCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForMissingLADCodesCompleted(Me, New CheckForMissingLADCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetUSDAData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetUSDAData(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' Takes the same four string arguments as CheckForMissingLADCodes, but sends them to
            ' the GetUSDAData action named in the attribute above. What is done with them is
            ' decided by the server, not by this proxy.
            Dim results() As Object = Me.Invoke("GetUSDAData", New Object() {databaseServer, databaseName, userId, password})
            ' An empty reply yields Nothing here, so callers that need a string should guard
            ' against it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUSDAData(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback may be Nothing. In that case the caller waits on the returned IAsyncResult
            ' or calls EndGetUSDAData, which blocks until the reply is in.
            Return Me.BeginInvoke("GetUSDAData", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUSDAData(ByVal asyncResult As System.IAsyncResult) As String
            ' A SOAP fault from GetUSDAData is rethrown here as SoapException, and a network
            ' failure as WebException.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUSDADataAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            ' Starts GetUSDAData with no userState, so CancelAsync cannot single this call out by
            ' state.
            Me.GetUSDADataAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUSDADataAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            ' Caches the GetUSDAData completion delegate on first use; later calls reuse it.
            If (Me.GetUSDADataOperationCompleted Is Nothing) Then
                Me.GetUSDADataOperationCompleted = AddressOf Me.OnGetUSDADataOperationCompleted
            End If
            ' Returns immediately. The outcome is reported only through the GetUSDADataCompleted
            ' event raised by the handler below.
            Me.InvokeAsync("GetUSDAData", New Object() {databaseServer, databaseName, userId, password}, Me.GetUSDADataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data in GetUSDADataCompletedEventArgs. Nothing is raised if no
        ''' handler has been attached.
        ''' </summary>
        Private Sub OnGetUSDADataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUSDADataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUSDADataCompleted(Me, New GetUSDADataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckUSDADatabase", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckUSDADatabase(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String) As String
            ' The compression extension attribute is listed first here, but the order in which
            ' attributes are written has no effect. The call behaves like the other blocking
            ' methods: one request, one string back.
            Dim results() As Object = Me.Invoke("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckUSDADatabase(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string CheckUSDADatabase links this asynchronous start to the metadata on
            ' the blocking method above.
            Return Me.BeginInvoke("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckUSDADatabase(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the CheckUSDADatabase result, rethrowing any error that ended
            ' the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckUSDADatabaseAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            ' Convenience overload that uses Nothing as userState.
            Me.CheckUSDADatabaseAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckUSDADatabaseAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            ' Caches the CheckUSDADatabase completion delegate once per proxy instance.
            If (Me.CheckUSDADatabaseOperationCompleted Is Nothing) Then
                Me.CheckUSDADatabaseOperationCompleted = AddressOf Me.OnCheckUSDADatabaseOperationCompleted
            End If
            ' Four arguments go out in parameter order. The cached delegate routes completion to
            ' OnCheckUSDADatabaseOperationCompleted.
            Me.InvokeAsync("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password}, Me.CheckUSDADatabaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the InvokeCompletedEventArgs into CheckUSDADatabaseCompletedEventArgs and
        ''' raises the event only when it has subscribers.
        ''' </summary>
        Private Sub OnCheckUSDADatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckUSDADatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckUSDADatabaseCompleted(Me, New CheckUSDADatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteLocalUseCaption(ByVal localUseCaption As String) As String
            ' The single string is written under the element localUseCaption inside the wrapped
            ' request. Renaming the parameter would change what the server receives.
            Dim results() As Object = Me.Invoke("DeleteLocalUseCaption", New Object() {localUseCaption})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteLocalUseCaption(ByVal localUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of DeleteLocalUseCaption; the one-slot array matches the blocking
            ' method's single parameter.
            Return Me.BeginInvoke("DeleteLocalUseCaption", New Object() {localUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed and returns the DeleteLocalUseCaption reply string, or rethrows the
            ' call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCaptionAsync(ByVal localUseCaption As String)
            ' Uses Nothing as userState, so the completed event carries no caller token.
            Me.DeleteLocalUseCaptionAsync(localUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCaptionAsync(ByVal localUseCaption As String, ByVal userState As Object)
            ' Creates the DeleteLocalUseCaption completion delegate on the first Async call and
            ' reuses it afterwards.
            If (Me.DeleteLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteLocalUseCaptionOperationCompleted = AddressOf Me.OnDeleteLocalUseCaptionOperationCompleted
            End If
            ' The reply is delivered later through the DeleteLocalUseCaptionCompleted event, not
            ' returned from this call.
            Me.InvokeAsync("DeleteLocalUseCaption", New Object() {localUseCaption}, Me.DeleteLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the outcome of DeleteLocalUseCaption to event subscribers, if any are attached.
        ''' </summary>
        Private Sub OnDeleteLocalUseCaptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLocalUseCaptionCompleted(Me, New DeleteLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConfirmStateUseCaption(ByVal stateUseCaption As String) As String
            ' This differs from DeleteLocalUseCaption only in the name string, the attribute and
            ' the parameter name. Mixing the strings up would send the request to the wrong server
            ' operation, with no compile-time error.
            Dim results() As Object = Me.Invoke("DeleteConfirmStateUseCaption", New Object() {stateUseCaption})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts DeleteConfirmStateUseCaption without blocking; callback and asyncState pass
            ' straight through to BeginInvoke.
            Return Me.BeginInvoke("DeleteConfirmStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the DeleteConfirmStateUseCaption reply string once the call has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCaptionAsync(ByVal stateUseCaption As String)
            ' Nothing as userState; see the two-argument overload for the actual dispatch.
            Me.DeleteConfirmStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            ' Caches the DeleteConfirmStateUseCaption completion delegate for reuse by later calls
            ' on this instance.
            If (Me.DeleteConfirmStateUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteConfirmStateUseCaptionOperationCompleted = AddressOf Me.OnDeleteConfirmStateUseCaptionOperationCompleted
            End If
            ' stateUseCaption is sent under that parameter name inside the wrapped request
            ' element.
            Me.InvokeAsync("DeleteConfirmStateUseCaption", New Object() {stateUseCaption}, Me.DeleteConfirmStateUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteConfirmStateUseCaptionCompleted with the reply, or with the error or
        ''' cancellation flag, when a handler is attached.
        ''' </summary>
        Private Sub OnDeleteConfirmStateUseCaptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteConfirmStateUseCaptionCompleted(Me, New DeleteConfirmStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteConfirmStateUseCode(ByVal stateUseCode As String) As String
            ' Sends stateUseCode to the DeleteConfirmStateUseCode action and blocks for the single
            ' string reply.
            Dim results() As Object = Me.Invoke("DeleteConfirmStateUseCode", New Object() {stateUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmStateUseCode(ByVal stateUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match DeleteConfirmStateUseCode so that BeginInvoke finds that
            ' method's SOAP attribute.
            Return Me.BeginInvoke("DeleteConfirmStateUseCode", New Object() {stateUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the call begun by BeginDeleteConfirmStateUseCode and returns its first result
            ' as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCodeAsync(ByVal stateUseCode As String)
            ' Forwards with Nothing as userState.
            Me.DeleteConfirmStateUseCodeAsync(stateUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCodeAsync(ByVal stateUseCode As String, ByVal userState As Object)
            ' Lazily creates the DeleteConfirmStateUseCode completion delegate.
            If (Me.DeleteConfirmStateUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteConfirmStateUseCodeOperationCompleted = AddressOf Me.OnDeleteConfirmStateUseCodeOperationCompleted
            End If
            ' The outcome arrives only through DeleteConfirmStateUseCodeCompleted, so subscribe
            ' before calling.
            Me.InvokeAsync("DeleteConfirmStateUseCode", New Object() {stateUseCode}, Me.DeleteConfirmStateUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the completion data for DeleteConfirmStateUseCodeCompleted subscribers; it
        ''' does nothing when there are none.
        ''' </summary>
        Private Sub OnDeleteConfirmStateUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteConfirmStateUseCodeCompleted(Me, New DeleteConfirmStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConfirmLocalUseCaption(ByVal LocalUseCaption As String) As String
            ' The parameter is spelled LocalUseCaption with a capital L. In the wrapped literal
            ' style that spelling becomes the element name sent, unlike the lower-case
            ' localUseCaption used by DeleteLocalUseCaption. Keep the spelling unless the server
            ' side changes too.
            Dim results() As Object = Me.Invoke("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmLocalUseCaption(ByVal LocalUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of DeleteConfirmLocalUseCaption; the argument goes under the same
            ' capitalised element name as in the blocking call.
            Return Me.BeginInvoke("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the DeleteConfirmLocalUseCaption reply, or rethrows the error that ended the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCaptionAsync(ByVal LocalUseCaption As String)
            ' Overload without a state token, so the event's UserState is Nothing.
            Me.DeleteConfirmLocalUseCaptionAsync(LocalUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCaptionAsync(ByVal LocalUseCaption As String, ByVal userState As Object)
            ' Caches the completion delegate for DeleteConfirmLocalUseCaption on first use.
            If (Me.DeleteConfirmLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteConfirmLocalUseCaptionOperationCompleted = AddressOf Me.OnDeleteConfirmLocalUseCaptionOperationCompleted
            End If
            ' Dispatches without blocking; completion is marshalled back through the captured
            ' synchronization context.
            Me.InvokeAsync("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption}, Me.DeleteConfirmLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Notifies DeleteConfirmLocalUseCaptionCompleted subscribers; failures reach them via
        ''' Error, not via an exception.
        ''' </summary>
        Private Sub OnDeleteConfirmLocalUseCaptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteConfirmLocalUseCaptionCompleted(Me, New DeleteConfirmLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConfirmLocalUseCode(ByVal LocalUseCode As String) As String
            ' LocalUseCode is capitalised as well, and that spelling is the element name written
            ' into the request. The lower-case localUseCode in DeleteLocalUseCode produces a
            ' different element.
            Dim results() As Object = Me.Invoke("DeleteConfirmLocalUseCode", New Object() {LocalUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmLocalUseCode(ByVal LocalUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string links this to the SOAP attribute on DeleteConfirmLocalUseCode.
            Return Me.BeginInvoke("DeleteConfirmLocalUseCode", New Object() {LocalUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the call begun by BeginDeleteConfirmLocalUseCode and returns its string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCodeAsync(ByVal LocalUseCode As String)
            ' Forwards with Nothing as userState.
            Me.DeleteConfirmLocalUseCodeAsync(LocalUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCodeAsync(ByVal LocalUseCode As String, ByVal userState As Object)
            ' Caches the completion delegate for DeleteConfirmLocalUseCode.
            If (Me.DeleteConfirmLocalUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteConfirmLocalUseCodeOperationCompleted = AddressOf Me.OnDeleteConfirmLocalUseCodeOperationCompleted
            End If
            ' The reply comes back only through DeleteConfirmLocalUseCodeCompleted.
            Me.InvokeAsync("DeleteConfirmLocalUseCode", New Object() {LocalUseCode}, Me.DeleteConfirmLocalUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteConfirmLocalUseCodeCompleted when subscribed; otherwise the outcome is
        ''' discarded.
        ''' </summary>
        Private Sub OnDeleteConfirmLocalUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteConfirmLocalUseCodeCompleted(Me, New DeleteConfirmLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteLocalUseCode(ByVal localUseCode As String) As String
            ' Sends localUseCode, lower-case, under that element name to the DeleteLocalUseCode
            ' action, and blocks for the string reply.
            Dim results() As Object = Me.Invoke("DeleteLocalUseCode", New Object() {localUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteLocalUseCode(ByVal localUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of DeleteLocalUseCode, bound to the blocking method's metadata by
            ' the name string.
            Return Me.BeginInvoke("DeleteLocalUseCode", New Object() {localUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the DeleteLocalUseCode reply once complete, rethrowing any fault or
            ' transport failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCodeAsync(ByVal localUseCode As String)
            ' Overload with Nothing as userState.
            Me.DeleteLocalUseCodeAsync(localUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCodeAsync(ByVal localUseCode As String, ByVal userState As Object)
            ' Creates and caches the DeleteLocalUseCode completion delegate on the first Async
            ' call.
            If (Me.DeleteLocalUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteLocalUseCodeOperationCompleted = AddressOf Me.OnDeleteLocalUseCodeOperationCompleted
            End If
            ' Returns at once; DeleteLocalUseCodeCompleted later reports the result, error or
            ' cancellation.
            Me.InvokeAsync("DeleteLocalUseCode", New Object() {localUseCode}, Me.DeleteLocalUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion handler in the class. Like the others, it raises its event only when a
        ''' handler is attached, and passes Results, Error, Cancelled and UserState through
        ''' unchanged.
        ''' </summary>
        Private Sub OnDeleteLocalUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLocalUseCodeCompleted(Me, New DeleteLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
