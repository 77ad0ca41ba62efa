' Calls a remote SOAP service from the client side and offers each operation in three forms: a
' blocking call that returns the reply string, a Begin/End pair for the IAsyncResult pattern, and
' a pair of event-based Async overloads. Every form hands the operation name and an argument array
' to the inherited SoapHttpClientProtocol, which builds the request from the attributes on the
' blocking method and returns the reply values as an object array whose first item is the result.
' The event-based path caches one completion delegate per operation in a field and passes it to
' InvokeAsync. That delegate wraps the library's InvokeCompletedEventArgs in the operation's own
' completed-event arguments and raises the matching event. Option Strict Off only relaxes type
' checks, and every reply value is still converted with an explicit CType.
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
        Private Sub OnSaveDupScenerio1OperationCompleted(ByVal arg As Object)
            ' Runs when an asynchronous SaveDupScenerio1 call finishes, on the synchronization
            ' context that InvokeAsync captured when the call started. The event's hidden backing
            ' field is Nothing while no handler is attached, and then no event arguments are built
            ' and the reply is dropped.
            If (Not (Me.SaveDupScenerio1CompletedEvent) Is Nothing) Then
                ' The argument is typed Object because it travels through a SendOrPostCallback,
                ' and InvokeAsync passes an InvokeCompletedEventArgs, so this cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed call
                ' reaches handlers here through Error instead of being thrown, so a handler must
                ' check Error and Cancelled before reading the result.
                RaiseEvent SaveDupScenerio1Completed(Me, New SaveDupScenerio1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes on this blocking method describe the operation for all its forms, because
        ''' Begin and InvokeAsync look it up by the same name string and so share its action,
        ''' namespaces, literal wrapped binding and CompressionSoapExtension. The order of the two
        ''' attributes differs between methods and has no effect.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDupScenerio2", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDupScenerio2(ByVal DupDataXML As String) As String
            ' Blocks until the reply arrives, and a SOAP fault or transport failure surfaces as an
            ' exception from this call. The name string must match this method's own name, because
            ' the base class finds the operation's metadata by that name.
            Dim results() As Object = Me.Invoke("SaveDupScenerio2", New Object() {DupDataXML})
            ' With wrapped style and no ByRef parameters the reply array holds only the return
            ' value, at index 0. If the reply carries no value, CType turns Nothing into a Nothing
            ' string rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDupScenerio2(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The callback runs once the call completes,
            ' and asyncState comes back as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("SaveDupScenerio2", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDupScenerio2(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult that BeginSaveDupScenerio2 returned. EndInvoke waits
            ' if the call is still running and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the reply the same way as the blocking form, with the result at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio2Async(ByVal DupDataXML As String)
            ' Passes Nothing as userState, so overlapping calls made through this overload cannot
            ' be told apart by UserState when their events fire.
            Me.SaveDupScenerio2Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio2Async(ByVal DupDataXML As String, ByVal userState As Object)
            ' The delegate is created on first use and kept, so one instance serves every later
            ' call on this proxy object.
            If (Me.SaveDupScenerio2OperationCompleted Is Nothing) Then
                Me.SaveDupScenerio2OperationCompleted = AddressOf Me.OnSaveDupScenerio2OperationCompleted
            End If
            ' Returns at once. When the call ends, the cached delegate calls
            ' OnSaveDupScenerio2OperationCompleted, and userState comes back in the event and is
            ' the value the inherited CancelAsync takes to cancel this call.
            Me.InvokeAsync("SaveDupScenerio2", New Object() {DupDataXML}, Me.SaveDupScenerio2OperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveDupScenerio2OperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached, which also skips building the event
            ' arguments.
            If (Not (Me.SaveDupScenerio2CompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always supplying an InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reading the result after an error or cancellation gets no reply value,
                ' so Error and Cancelled come first.
                RaiseEvent SaveDupScenerio2Completed(Me, New SaveDupScenerio2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveUnDupScenerio1 carries the same XML-string parameter name as the SaveDupScenerio
        ''' operations and follows the same literal wrapped binding.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveUnDupScenerio1", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUnDupScenerio1(ByVal DupDataXML As String) As String
            ' A fault from the service is thrown here, so callers of the blocking form need their
            ' own exception handling.
            Dim results() As Object = Me.Invoke("SaveUnDupScenerio1", New Object() {DupDataXML})
            ' Index 0 is the only reply value, and a missing reply value yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUnDupScenerio1(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired, with each IAsyncResult passed to EndSaveUnDupScenerio1
            ' exactly once.
            Return Me.BeginInvoke("SaveUnDupScenerio1", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUnDupScenerio1(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the call is rethrown here rather than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio1Async(ByVal DupDataXML As String)
            ' Delegates to the two-argument overload with no user state.
            Me.SaveUnDupScenerio1Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio1Async(ByVal DupDataXML As String, ByVal userState As Object)
            ' The Is Nothing check keeps the delegate from being rebuilt on each call.
            If (Me.SaveUnDupScenerio1OperationCompleted Is Nothing) Then
                Me.SaveUnDupScenerio1OperationCompleted = AddressOf Me.OnSaveUnDupScenerio1OperationCompleted
            End If
            ' Completion is reported only through the SaveUnDupScenerio1Completed event, because
            ' this method returns no value.
            Me.InvokeAsync("SaveUnDupScenerio1", New Object() {DupDataXML}, Me.SaveUnDupScenerio1OperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveUnDupScenerio1OperationCompleted(ByVal arg As Object)
            ' Only attached handlers trigger the work below.
            If (Not (Me.SaveUnDupScenerio1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are copied straight from the library's arguments into the
                ' operation-specific arguments.
                RaiseEvent SaveUnDupScenerio1Completed(Me, New SaveUnDupScenerio1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the binding attribute comes before the compression attribute, the reverse of some
        ''' neighbouring methods, which changes nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveUnDupScenerio2", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveUnDupScenerio2(ByVal DupDataXML As String) As String
            ' Blocks the calling thread, so on a UI thread the event-based form keeps the
            ' interface responsive.
            Dim results() As Object = Me.Invoke("SaveUnDupScenerio2", New Object() {DupDataXML})
            ' The reply is returned exactly as the service sent it, with no parsing here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUnDupScenerio2(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string is repeated in every form, so renaming the operation means
            ' changing all of them together.
            Return Me.BeginInvoke("SaveUnDupScenerio2", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUnDupScenerio2(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling End before the call finishes simply waits for it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio2Async(ByVal DupDataXML As String)
            ' Uses Nothing as the state, which is also the value a caller would pass to
            ' CancelAsync to target it.
            Me.SaveUnDupScenerio2Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio2Async(ByVal DupDataXML As String, ByVal userState As Object)
            ' The cached delegate is shared by all concurrent SaveUnDupScenerio2 calls, which the
            ' userState separates.
            If (Me.SaveUnDupScenerio2OperationCompleted Is Nothing) Then
                Me.SaveUnDupScenerio2OperationCompleted = AddressOf Me.OnSaveUnDupScenerio2OperationCompleted
            End If
            ' Arguments are wrapped in a fresh array on each call, so later changes to the
            ' caller's variables cannot affect a call in flight.
            Me.InvokeAsync("SaveUnDupScenerio2", New Object() {DupDataXML}, Me.SaveUnDupScenerio2OperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveUnDupScenerio2OperationCompleted(ByVal arg As Object)
            ' If handlers are detached before the reply arrives, the result is discarded here.
            If (Not (Me.SaveUnDupScenerio2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires on the context captured when the call began, for example the UI
                ' thread of a forms application.
                RaiseEvent SaveUnDupScenerio2Completed(Me, New SaveUnDupScenerio2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveAutomaticExternalUpdates sends its data as one string parameter named UpdateDataXML,
        ''' and the element name in the request follows that parameter name.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAutomaticExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAutomaticExternalUpdates(ByVal UpdateDataXML As String) As String
            ' The single argument is sent as the request's only element, and a Nothing string is
            ' passed to the serializer as it stands.
            Dim results() As Object = Me.Invoke("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML})
            ' The service's reply string is the only value returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAutomaticExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form shares the blocking method's attributes because it names the same
            ' operation.
            Return Me.BeginInvoke("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAutomaticExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault from the call, like the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAutomaticExternalUpdatesAsync(ByVal UpdateDataXML As String)
            ' Forwards with a Nothing user state.
            Me.SaveAutomaticExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAutomaticExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' The delegate is built once per proxy and reused.
            If (Me.SaveAutomaticExternalUpdatesOperationCompleted Is Nothing) Then
                Me.SaveAutomaticExternalUpdatesOperationCompleted = AddressOf Me.OnSaveAutomaticExternalUpdatesOperationCompleted
            End If
            ' InvokeAsync reports completion through the cached delegate, never through a return
            ' value.
            Me.InvokeAsync("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML}, Me.SaveAutomaticExternalUpdatesOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveAutomaticExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens to SaveAutomaticExternalUpdatesCompleted.
            If (Not (Me.SaveAutomaticExternalUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation reach handlers as fields of the event arguments rather
                ' than as exceptions.
                RaiseEvent SaveAutomaticExternalUpdatesCompleted(Me, New SaveAutomaticExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveRiskFactorThreshold, in the singular, is a separate operation from
        ''' SaveRiskFactorThresholds further down, with its own action and event, so the two must
        ''' not be confused when wiring handlers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorThreshold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveRiskFactorThreshold(ByVal rfThreshold As String) As String
            ' Sends rfThreshold as a string, so any formatting of its contents is up to the
            ' caller.
            Dim results() As Object = Me.Invoke("SaveRiskFactorThreshold", New Object() {rfThreshold})
            ' Returns the service reply without interpreting it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactorThreshold(ByVal rfThreshold As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a different thread from the caller.
            Return Me.BeginInvoke("SaveRiskFactorThreshold", New Object() {rfThreshold}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactorThreshold(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginSaveRiskFactorThreshold, because EndInvoke
            ' matches results to calls through it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdAsync(ByVal rfThreshold As String)
            ' Forwards with no user state.
            Me.SaveRiskFactorThresholdAsync(rfThreshold, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdAsync(ByVal rfThreshold As String, ByVal userState As Object)
            ' The field is filled once, on the first asynchronous call.
            If (Me.SaveRiskFactorThresholdOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorThresholdOperationCompleted = AddressOf Me.OnSaveRiskFactorThresholdOperationCompleted
            End If
            ' Returns before the request is sent, and the outcome arrives through
            ' SaveRiskFactorThresholdCompleted.
            Me.InvokeAsync("SaveRiskFactorThreshold", New Object() {rfThreshold}, Me.SaveRiskFactorThresholdOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveRiskFactorThresholdOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.SaveRiskFactorThresholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this event to the call that caused it.
                RaiseEvent SaveRiskFactorThresholdCompleted(Me, New SaveRiskFactorThresholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCertificationHistory takes the StateWicID as a string and returns the service's reply
        ''' as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetCertificationHistory(ByVal StateWicID As String) As String
            ' The identifier is sent exactly as given, with no checking in this proxy.
            Dim results() As Object = Me.Invoke("GetCertificationHistory", New Object() {StateWicID})
            ' A reply without a value gives Nothing, which callers should allow for.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertificationHistory(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same request as the blocking form, sent without waiting.
            Return Me.BeginInvoke("GetCertificationHistory", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertificationHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the call started by BeginGetCertificationHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertificationHistoryAsync(ByVal StateWicID As String)
            ' Forwards with Nothing as the state.
            Me.GetCertificationHistoryAsync(StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertificationHistoryAsync(ByVal StateWicID As String, ByVal userState As Object)
            ' One cached delegate serves all GetCertificationHistory calls on this proxy.
            If (Me.GetCertificationHistoryOperationCompleted Is Nothing) Then
                Me.GetCertificationHistoryOperationCompleted = AddressOf Me.OnGetCertificationHistoryOperationCompleted
            End If
            ' The reply arrives later through GetCertificationHistoryCompleted.
            Me.InvokeAsync("GetCertificationHistory", New Object() {StateWicID}, Me.GetCertificationHistoryOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetCertificationHistoryOperationCompleted(ByVal arg As Object)
            ' The check avoids building arguments that no handler would read.
            If (Not (Me.GetCertificationHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation's event arguments from the library's results and raises the
                ' event.
                RaiseEvent GetCertificationHistoryCompleted(Me, New GetCertificationHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LoadBMI takes ReportingCYM as a string and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadBMI", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function LoadBMI(ByVal ReportingCYM As String) As String
            ' Blocks until the service replies or a fault is thrown.
            Dim results() As Object = Me.Invoke("LoadBMI", New Object() {ReportingCYM})
            ' Only index 0 carries data, because the operation has no ByRef parameters.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadBMI(ByVal ReportingCYM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the same request.
            Return Me.BeginInvoke("LoadBMI", New Object() {ReportingCYM}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadBMI(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure recorded for the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadBMIAsync(ByVal ReportingCYM As String)
            ' Forwards with no user state.
            Me.LoadBMIAsync(ReportingCYM, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadBMIAsync(ByVal ReportingCYM As String, ByVal userState As Object)
            ' Reuses the delegate after the first call.
            If (Me.LoadBMIOperationCompleted Is Nothing) Then
                Me.LoadBMIOperationCompleted = AddressOf Me.OnLoadBMIOperationCompleted
            End If
            ' Completion is signalled only through LoadBMICompleted.
            Me.InvokeAsync("LoadBMI", New Object() {ReportingCYM}, Me.LoadBMIOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnLoadBMIOperationCompleted(ByVal arg As Object)
            ' Handlers must be attached before the reply arrives, or it is lost.
            If (Not (Me.LoadBMICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the error, cancellation flag and state through unchanged.
                RaiseEvent LoadBMICompleted(Me, New LoadBMICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike every other operation here, GetCertificationDetail takes an Integer rather than a
        ''' string.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationDetail", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertificationDetail(ByVal CertificationID As Integer) As String
            ' CertificationID is boxed into the argument array as an Integer, so the serializer
            ' writes it as a numeric element, and any Integer value, zero or negative included, is
            ' sent unchecked.
            Dim results() As Object = Me.Invoke("GetCertificationDetail", New Object() {CertificationID})
            ' The detail comes back as a string, which callers parse themselves.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertificationDetail(ByVal CertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same boxed Integer argument is used by the Begin form.
            Return Me.BeginInvoke("GetCertificationDetail", New Object() {CertificationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertificationDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetCertificationDetail.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertificationDetailAsync(ByVal CertificationID As Integer)
            ' Forwards with Nothing as the state.
            Me.GetCertificationDetailAsync(CertificationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertificationDetailAsync(ByVal CertificationID As Integer, ByVal userState As Object)
            ' The delegate is created once and cached.
            If (Me.GetCertificationDetailOperationCompleted Is Nothing) Then
                Me.GetCertificationDetailOperationCompleted = AddressOf Me.OnGetCertificationDetailOperationCompleted
            End If
            ' Returns immediately, and the outcome arrives through
            ' GetCertificationDetailCompleted.
            Me.InvokeAsync("GetCertificationDetail", New Object() {CertificationID}, Me.GetCertificationDetailOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetCertificationDetailOperationCompleted(ByVal arg As Object)
            ' No handler means no event and no argument object.
            If (Not (Me.GetCertificationDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error before the result.
                RaiseEvent GetCertificationDetailCompleted(Me, New GetCertificationDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveRiskFactorThresholds, in the plural, has its own action, delegate field and
        ''' completed event, separate from the singular SaveRiskFactorThreshold.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorThresholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveRiskFactorThresholds(ByVal rfThresholds As String) As String
            ' Sends the thresholds as one string argument.
            Dim results() As Object = Me.Invoke("SaveRiskFactorThresholds", New Object() {rfThresholds})
            ' Returns the reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactorThresholds(ByVal rfThresholds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request, without blocking.
            Return Me.BeginInvoke("SaveRiskFactorThresholds", New Object() {rfThresholds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactorThresholds(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault is raised here rather than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdsAsync(ByVal rfThresholds As String)
            ' Forwards with a Nothing user state.
            Me.SaveRiskFactorThresholdsAsync(rfThresholds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdsAsync(ByVal rfThresholds As String, ByVal userState As Object)
            ' The completion delegate is built on first use only.
            If (Me.SaveRiskFactorThresholdsOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorThresholdsOperationCompleted = AddressOf Me.OnSaveRiskFactorThresholdsOperationCompleted
            End If
            ' Reports completion through SaveRiskFactorThresholdsCompleted.
            Me.InvokeAsync("SaveRiskFactorThresholds", New Object() {rfThresholds}, Me.SaveRiskFactorThresholdsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveRiskFactorThresholdsOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler listens.
            If (Not (Me.SaveRiskFactorThresholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the library results for this operation's event.
                RaiseEvent SaveRiskFactorThresholdsCompleted(Me, New SaveRiskFactorThresholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SearchClinic is the only operation here with more than one parameter, and takes thirteen
        ''' strings, dateOfBirth among them, so any date formatting is the caller's job.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchClinic(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' The values must stay in the same order as the parameters, because the serializer
            ' maps array slots to request elements by position, so reordering one list without the
            ' other sends values under the wrong element names.
            Dim results() As Object = Me.Invoke("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' The search reply comes back as one string, at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchClinic(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same thirteen-value array, in the same order, as the blocking form.
            Return Me.BeginInvoke("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginSearchClinic.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchClinicAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Forwards all thirteen values with Nothing as the state.
            Me.SearchClinicAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchClinicAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' One cached delegate serves every SearchClinic call on this proxy.
            If (Me.SearchClinicOperationCompleted Is Nothing) Then
                Me.SearchClinicOperationCompleted = AddressOf Me.OnSearchClinicOperationCompleted
            End If
            ' The argument order here must match the blocking form, and completion arrives through
            ' SearchClinicCompleted.
            Me.InvokeAsync("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchClinicOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSearchClinicOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the search result is discarded.
            If (Not (Me.SearchClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completed search is raised with its own UserState, so overlapping searches
                ' started with distinct states can be told apart.
                RaiseEvent SearchClinicCompleted(Me, New SearchClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
