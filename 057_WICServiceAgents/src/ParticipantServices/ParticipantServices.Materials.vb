' Client proxy methods that call a remote participant web service over SOAP for external IDs,
' materials, material contacts and adjunctive eligibility. Most operations come in three forms: a
' blocking call, a Begin/End pair and an event-based Async call. Each blocking or starting form
' passes the operation name and a positional argument array to the inherited
' SoapHttpClientProtocol machinery. That machinery serializes the request, sends it and returns
' the reply values as an object array whose first element is the return value. The Async forms
' share one pattern: a lazily created completion delegate stored in a field goes to InvokeAsync,
' and a private handler turns the InvokeCompletedEventArgs into a typed completed event. A Begin
' call must be paired with its End call on the same IAsyncResult to get the result or the remote
' error.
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
        
        '''<remarks/>
        Public Overloads Function EndCompileListOfParticipantsWithoutExternalID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching BeginInvoke for this
            ' operation finishes. It rethrows any SOAP fault or transport error raised during that
            ' call, so the asyncResult must come from that Begin call on this same proxy instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply array holds the return value first and any out parameters after it. With
            ' no out parameters only element 0 is read, and CType yields Nothing when the reply
            ' carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompileListOfParticipantsWithoutExternalIDAsync(ByVal AgencyID As String, ByVal ClinicID As String)
            ' Passing Nothing as userState leaves the completed event's UserState as Nothing.
            ' Callers running several overlapping calls should use the three-argument overload
            ' with distinct state objects so they can match each reply to its request.
            Me.CompileListOfParticipantsWithoutExternalIDAsync(AgencyID, ClinicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompileListOfParticipantsWithoutExternalIDAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal userState As Object)
            ' The delegate is built on the first async call only and kept in the field, so later
            ' calls reuse the same instance instead of allocating one each time.
            If (Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted Is Nothing) Then
                Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted = AddressOf Me.OnCompileListOfParticipantsWithoutExternalIDOperationCompleted
            End If
            ' The arguments are positional and must follow the parameter order of the synchronous
            ' method with this name, because the SOAP metadata is looked up by this string.
            ' InvokeAsync returns at once, and the callback later runs on the synchronization
            ' context captured here, for example the UI thread that started the call.
            Me.InvokeAsync("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID}, Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of one InvokeAsync call, with an InvokeCompletedEventArgs passed
        ''' as Object so it fits the SendOrPostCallback signature.
        ''' </summary>
        Private Sub OnCompileListOfParticipantsWithoutExternalIDOperationCompleted(ByVal arg As Object)
            ' VB stores an event's handlers in a hidden field named after the event with "Event"
            ' appended, and that field is Nothing when no handler is attached. In that case the
            ' reply, including any error, is silently dropped. Not binds more loosely than Is, so
            ' this test reads as "is not Nothing".
            If (Not (Me.CompileListOfParticipantsWithoutExternalIDCompletedEvent) Is Nothing) Then
                ' The cast holds because this handler is only reached through InvokeAsync, which
                ' supplies InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through rather than thrown, so a handler must
                ' check them before using the result.
                RaiseEvent CompileListOfParticipantsWithoutExternalIDCompleted(Me, New CompileListOfParticipantsWithoutExternalIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveExternalID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String) As String
            ' Invoke blocks the calling thread until the response arrives. A SOAP fault is thrown
            ' here as an exception, so on failure no value is returned.
            Dim results() As Object = Me.Invoke("SaveExternalID", New Object() {StateWicID, ExternalID})
            ' The string reply is handed back as received; its content and format are set by the
            ' service, not checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback, which may be Nothing, runs
            ' when the request finishes, and asyncState comes back as IAsyncResult.AsyncState. The
            ' returned handle must later be given to EndSaveExternalID.
            Return Me.BeginInvoke("SaveExternalID", New Object() {StateWicID, ExternalID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveExternalID(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request if it is still running, then returns its string reply or
            ' rethrows the failure recorded for it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDAsync(ByVal StateWicID As String, ByVal ExternalID As String)
            ' Delegates to the overload below with no userState, so the completed event cannot
            ' tell concurrent SaveExternalID calls apart.
            Me.SaveExternalIDAsync(StateWicID, ExternalID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDAsync(ByVal StateWicID As String, ByVal ExternalID As String, ByVal userState As Object)
            ' The completion delegate is cached on first use; the check keeps one instance for
            ' every later SaveExternalIDAsync call.
            If (Me.SaveExternalIDOperationCompleted Is Nothing) Then
                Me.SaveExternalIDOperationCompleted = AddressOf Me.OnSaveExternalIDOperationCompleted
            End If
            ' StateWicID must come before ExternalID to match the synchronous method's parameter
            ' order, which the request body is built from.
            Me.InvokeAsync("SaveExternalID", New Object() {StateWicID, ExternalID}, Me.SaveExternalIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the raw completion into the typed SaveExternalIDCompleted event when anyone is
        ''' listening.
        ''' </summary>
        Private Sub OnSaveExternalIDOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing is raised, and the outcome of the save, success or
            ' error, is not reported anywhere.
            If (Not (Me.SaveExternalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array, error, cancel flag and caller's userState travel unchanged into
                ' the typed event args.
                RaiseEvent SaveExternalIDCompleted(Me, New SaveExternalIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveExternalIDs", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveExternalIDs(ByVal ParticipantTableXML As String) As String
            ' ParticipantTableXML travels as a plain string, so its XML text is escaped inside the
            ' SOAP body rather than embedded as elements. The service is responsible for parsing
            ' it.
            Dim results() As Object = Me.Invoke("SaveExternalIDs", New Object() {ParticipantTableXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveExternalIDs(ByVal ParticipantTableXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request; the handle it returns must be passed to
            ' EndSaveExternalIDs to finish the call.
            Return Me.BeginInvoke("SaveExternalIDs", New Object() {ParticipantTableXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveExternalIDs(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply is in, then returns element 0 or rethrows the error from the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDsAsync(ByVal ParticipantTableXML As String)
            ' Uses a Nothing userState; pass a distinct object through the other overload when
            ' several saves may be pending at once.
            Me.SaveExternalIDsAsync(ParticipantTableXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDsAsync(ByVal ParticipantTableXML As String, ByVal userState As Object)
            ' The delegate field is filled only once, on the first asynchronous save.
            If (Me.SaveExternalIDsOperationCompleted Is Nothing) Then
                Me.SaveExternalIDsOperationCompleted = AddressOf Me.OnSaveExternalIDsOperationCompleted
            End If
            ' The one-element argument array maps to the single ParticipantTableXML parameter.
            Me.InvokeAsync("SaveExternalIDs", New Object() {ParticipantTableXML}, Me.SaveExternalIDsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised on completion of SaveExternalIDsAsync and forwards the outcome to subscribers of
        ''' SaveExternalIDsCompleted.
        ''' </summary>
        Private Sub OnSaveExternalIDsOperationCompleted(ByVal arg As Object)
            ' Without a handler the completion is discarded.
            If (Not (Me.SaveExternalIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results are wrapped without being examined, so an error reply still produces
                ' an event, with Error set.
                RaiseEvent SaveExternalIDsCompleted(Me, New SaveExternalIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterial", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMaterial() As String
            ' New Object(-1) {} creates an array with upper bound -1, which means zero elements,
            ' matching an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetMaterial", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterial(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array as the blocking form; finish the call with EndGetMaterial.
            Return Me.BeginInvoke("GetMaterial", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterial(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the reply as a String, or rethrows if the remote call failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialAsync()
            ' Parameterless convenience overload that supplies Nothing as userState.
            Me.GetMaterialAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialAsync(ByVal userState As Object)
            ' The completion delegate is created on the first call only and then reused.
            If (Me.GetMaterialOperationCompleted Is Nothing) Then
                Me.GetMaterialOperationCompleted = AddressOf Me.OnGetMaterialOperationCompleted
            End If
            ' Starts the call with no arguments and returns immediately; the result arrives
            ' through GetMaterialCompleted.
            Me.InvokeAsync("GetMaterial", New Object(-1) {}, Me.GetMaterialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the InvokeAsync completion to the GetMaterialCompleted event.
        ''' </summary>
        Private Sub OnGetMaterialOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached, so the reply is lost.
            If (Not (Me.GetMaterialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is carried in the event args instead of being thrown on this thread.
                RaiseEvent GetMaterialCompleted(Me, New GetMaterialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialNameByID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMaterialNameByID(ByVal materialid As Integer) As String
            ' materialid is an Integer boxed into the object array and sent as an integer value.
            ' Other operations in this class take a material ID as a String, so callers must match
            ' each signature.
            Dim results() As Object = Me.Invoke("GetMaterialNameByID", New Object() {materialid})
            ' The name comes back as the string the service returns; an unknown ID yields whatever
            ' the service sends back, not an exception raised here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialNameByID(ByVal materialid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking; pair the handle with EndGetMaterialNameByID.
            Return Me.BeginInvoke("GetMaterialNameByID", New Object() {materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialNameByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the lookup, returning element 0 or rethrowing its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialNameByIDAsync(ByVal materialid As Integer)
            ' Calls the two-argument overload with a Nothing userState.
            Me.GetMaterialNameByIDAsync(materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialNameByIDAsync(ByVal materialid As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use so each lookup does not allocate a new
            ' one.
            If (Me.GetMaterialNameByIDOperationCompleted Is Nothing) Then
                Me.GetMaterialNameByIDOperationCompleted = AddressOf Me.OnGetMaterialNameByIDOperationCompleted
            End If
            ' The single Integer argument is boxed into the array in the same position as in the
            ' blocking form.
            Me.InvokeAsync("GetMaterialNameByID", New Object() {materialid}, Me.GetMaterialNameByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion of a name lookup into the GetMaterialNameByIDCompleted event.
        ''' </summary>
        Private Sub OnGetMaterialNameByIDOperationCompleted(ByVal arg As Object)
            ' Only raises the event when a handler is registered.
            If (Not (Me.GetMaterialNameByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the reply, error, cancel flag and userState into typed args for handlers.
                RaiseEvent GetMaterialNameByIDCompleted(Me, New GetMaterialNameByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialIDByName", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMaterialIDByName(ByVal materialname As String, ByVal wicstatus As String) As String
            ' Both arguments are strings, in the order materialname then wicstatus. Swapping them
            ' still compiles but sends each value under the other parameter's name.
            Dim results() As Object = Me.Invoke("GetMaterialIDByName", New Object() {materialname, wicstatus})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialIDByName(ByVal materialname As String, ByVal wicstatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same two arguments; finish with EndGetMaterialIDByName.
            Return Me.BeginInvoke("GetMaterialIDByName", New Object() {materialname, wicstatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialIDByName(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done, then returns the ID as a String or rethrows the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDByNameAsync(ByVal materialname As String, ByVal wicstatus As String)
            ' Supplies Nothing as userState for callers that issue one lookup at a time.
            Me.GetMaterialIDByNameAsync(materialname, wicstatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDByNameAsync(ByVal materialname As String, ByVal wicstatus As String, ByVal userState As Object)
            ' First-use creation of the completion delegate, shared by later calls.
            If (Me.GetMaterialIDByNameOperationCompleted Is Nothing) Then
                Me.GetMaterialIDByNameOperationCompleted = AddressOf Me.OnGetMaterialIDByNameOperationCompleted
            End If
            ' Sends materialname and wicstatus positionally and returns immediately.
            Me.InvokeAsync("GetMaterialIDByName", New Object() {materialname, wicstatus}, Me.GetMaterialIDByNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished name-to-ID lookup to GetMaterialIDByNameCompleted subscribers.
        ''' </summary>
        Private Sub OnGetMaterialIDByNameOperationCompleted(ByVal arg As Object)
            ' With no subscribers the result is dropped.
            If (Not (Me.GetMaterialIDByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors reach handlers through the event args rather than being thrown here.
                RaiseEvent GetMaterialIDByNameCompleted(Me, New GetMaterialIDByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMaterial", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveMaterial(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' The DataSet is serialized with its schema and data into the request. The returned
            ' DataSet is a separate object deserialized from the reply, so any changes the service
            ' made appear only in the return value and ds itself is not updated.
            Dim results() As Object = Me.Invoke("SaveMaterial", New Object() {ds})
            ' The cast expects the reply's first element to be a DataSet; CType yields Nothing if
            ' the reply carries no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMaterial(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DataSet upload without blocking; EndSaveMaterial returns the service's
            ' DataSet.
            Return Me.BeginInvoke("SaveMaterial", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMaterial(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for completion and returns the deserialized DataSet, or rethrows the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialAsync(ByVal ds As System.Data.DataSet)
            ' Delegates with a Nothing userState.
            Me.SaveMaterialAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is created once and reused for later saves.
            If (Me.SaveMaterialOperationCompleted Is Nothing) Then
                Me.SaveMaterialOperationCompleted = AddressOf Me.OnSaveMaterialOperationCompleted
            End If
            ' ds is serialized when the request is built, so later changes to it do not affect the
            ' data sent.
            Me.InvokeAsync("SaveMaterial", New Object() {ds}, Me.SaveMaterialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveMaterialCompleted with the DataSet reply once the asynchronous save ends.
        ''' </summary>
        Private Sub OnSaveMaterialOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and the reply is discarded, when no handler is attached.
            If (Not (Me.SaveMaterialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before reading the returned DataSet.
                RaiseEvent SaveMaterialCompleted(Me, New SaveMaterialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMaterialContact() As String
            ' Parameterless call with an empty argument array; the reply string is returned
            ' unchanged.
            Dim results() As Object = Me.Invoke("GetMaterialContact", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialContact(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the parameterless call; pair the handle with
            ' EndGetMaterialContact.
            Return Me.BeginInvoke("GetMaterialContact", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the reply or rethrows the failure of the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactAsync()
            ' Convenience overload with a Nothing userState.
            Me.GetMaterialContactAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactAsync(ByVal userState As Object)
            ' Creates the completion delegate on the first asynchronous call only.
            If (Me.GetMaterialContactOperationCompleted Is Nothing) Then
                Me.GetMaterialContactOperationCompleted = AddressOf Me.OnGetMaterialContactOperationCompleted
            End If
            ' Sends no arguments; the reply is delivered through GetMaterialContactCompleted.
            Me.InvokeAsync("GetMaterialContact", New Object(-1) {}, Me.GetMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the completion to the GetMaterialContactCompleted event.
        ''' </summary>
        Private Sub OnGetMaterialContactOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is registered.
            If (Not (Me.GetMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply, error, cancel flag and userState for handlers.
                RaiseEvent GetMaterialContactCompleted(Me, New GetMaterialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialContactByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String) As String
            ' All three values, including materialdate and materialid, are sent as strings in the
            ' order statewicid, materialdate, materialid. No date formatting or parsing happens
            ' here, so the text must already be in the form the service accepts.
            Dim results() As Object = Me.Invoke("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three positional arguments without blocking; finish with
            ' EndGetMaterialContactByStatewicid.
            Return Me.BeginInvoke("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialContactByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks for the reply, returning element 0 or rethrowing the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactByStatewicidAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' Passes Nothing as userState to the four-argument overload.
            Me.GetMaterialContactByStatewicidAsync(statewicid, materialdate, materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactByStatewicidAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal userState As Object)
            ' The delegate field is filled only on the first call.
            If (Me.GetMaterialContactByStatewicidOperationCompleted Is Nothing) Then
                Me.GetMaterialContactByStatewicidOperationCompleted = AddressOf Me.OnGetMaterialContactByStatewicidOperationCompleted
            End If
            ' Argument order must match the blocking form, since the request is built from that
            ' method's parameter list.
            Me.InvokeAsync("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid}, Me.GetMaterialContactByStatewicidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion to GetMaterialContactByStatewicidCompleted subscribers.
        ''' </summary>
        Private Sub OnGetMaterialContactByStatewicidOperationCompleted(ByVal arg As Object)
            ' The result is dropped if nothing is subscribed.
            If (Not (Me.GetMaterialContactByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is passed along, not thrown, so handlers must test it first.
                RaiseEvent GetMaterialContactByStatewicidCompleted(Me, New GetMaterialContactByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub DeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' Although nothing is returned, Invoke still waits for the response and throws on a
            ' fault, so a failed delete surfaces here. The reply array is ignored.
            Me.Invoke("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; EndDeleteMaterialContact must still be called to
            ' finish it.
            Return Me.BeginInvoke("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteMaterialContact(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is called only to wait for completion and rethrow any error; there is no
            ' value to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMaterialContactAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.DeleteMaterialContactAsync(statewicid, materialdate, materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMaterialContactAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept for later deletes.
            If (Me.DeleteMaterialContactOperationCompleted Is Nothing) Then
                Me.DeleteMaterialContactOperationCompleted = AddressOf Me.OnDeleteMaterialContactOperationCompleted
            End If
            ' The three key values are sent in the same order as the synchronous delete.
            Me.InvokeAsync("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid}, Me.DeleteMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the end of an asynchronous delete through DeleteMaterialContactCompleted.
        ''' </summary>
        Private Sub OnDeleteMaterialContactOperationCompleted(ByVal arg As Object)
            ' With no handler attached, even a failed delete goes unreported.
            If (Not (Me.DeleteMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because the operation returns nothing, so
                ' only Error, Cancelled and UserState are passed on, and invokeArgs.Results is
                ' ignored.
                RaiseEvent DeleteMaterialContactCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveMaterialContact(ByVal pXml As String) As String
            ' pXml is sent as an escaped string, like the other XML-text parameters, and the
            ' service's string reply is returned.
            Dim results() As Object = Me.Invoke("SaveMaterialContact", New Object() {pXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMaterialContact(ByVal pXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the save; complete it with EndSaveMaterialContact.
            Return Me.BeginInvoke("SaveMaterialContact", New Object() {pXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMaterialContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish, then returns element 0 or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialContactAsync(ByVal pXml As String)
            ' Supplies Nothing as userState.
            Me.SaveMaterialContactAsync(pXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialContactAsync(ByVal pXml As String, ByVal userState As Object)
            ' The delegate is created once and reused for every later asynchronous save.
            If (Me.SaveMaterialContactOperationCompleted Is Nothing) Then
                Me.SaveMaterialContactOperationCompleted = AddressOf Me.OnSaveMaterialContactOperationCompleted
            End If
            ' Starts the save and returns immediately; the outcome arrives through
            ' SaveMaterialContactCompleted.
            Me.InvokeAsync("SaveMaterialContact", New Object() {pXml}, Me.SaveMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion into the typed SaveMaterialContactCompleted event.
        ''' </summary>
        Private Sub OnSaveMaterialContactOperationCompleted(ByVal arg As Object)
            ' Not raised when there are no handlers.
            If (Not (Me.SaveMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the reply along with any error and the caller's userState.
                RaiseEvent SaveMaterialContactCompleted(Me, New SaveMaterialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveEligibility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAdjunctiveEligibility() As String
            ' Parameterless request that blocks until the service replies, then returns its string
            ' result.
            Dim results() As Object = Me.Invoke("GetAdjunctiveEligibility", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjunctiveEligibility(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same parameterless request without blocking; finish with
            ' EndGetAdjunctiveEligibility.
            Return Me.BeginInvoke("GetAdjunctiveEligibility", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjunctiveEligibility(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the reply, or rethrows the error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityAsync()
            ' Calls the overload below with a Nothing userState.
            Me.GetAdjunctiveEligibilityAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityAsync(ByVal userState As Object)
            ' As with the other operations, the completion delegate is cached on the first call
            ' and reused afterwards.
            If (Me.GetAdjunctiveEligibilityOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveEligibilityOperationCompleted = AddressOf Me.OnGetAdjunctiveEligibilityOperationCompleted
            End If
            ' Sends an empty argument array and returns at once; the reply is handed to the cached
            ' delegate when the call completes.
            Me.InvokeAsync("GetAdjunctiveEligibility", New Object(-1) {}, Me.GetAdjunctiveEligibilityOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
