' Client-side SOAP calls to the participant web service. They save external updates, risk factor
' thresholds and staff e-signatures, and read certification history and detail, BMI data, and
' clinic or on-site search results. Operations come in up to three shapes over the inherited
' SoapHttpClientProtocol plumbing: a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based Async overload over InvokeAsync that reports back
' through a private completion handler and a public Completed event. Arguments travel as an object
' array whose positions must follow the declared parameter order, and the string reply is read
' from slot 0. Each Async operation keeps one lazily created callback delegate in a field that
' every call on this instance shares.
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
        Public Function BeginSaveAutomaticExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking and returns the IAsyncResult that the caller must
            ' later pass to EndSaveAutomaticExternalUpdates. The callback, if given, runs when the
            ' response arrives, and asyncState is carried through unchanged for the caller's own
            ' use.
            Return Me.BeginInvoke("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAutomaticExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished yet and rethrows any SOAP fault or
            ' transport error raised during it. Failures of the Begin call therefore surface here,
            ' not when it was started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply array holds the web method's string return at index 0. A null return
            ' converts to Nothing rather than failing the cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAutomaticExternalUpdatesAsync(ByVal UpdateDataXML As String)
            ' Passing Nothing as userState means the completion event carries no caller token. A
            ' caller that runs several of these calls at once cannot tell the results apart and
            ' should use the two-argument overload with a distinct token per call.
            Me.SaveAutomaticExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAutomaticExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' The completion delegate is built on the first async call and reused by every later
            ' one on this instance, so repeated calls do not each allocate a new delegate.
            If (Me.SaveAutomaticExternalUpdatesOperationCompleted Is Nothing) Then
                ' The delegate points at the private handler below, which converts the raw
                ' completion data into this operation's typed event.
                Me.SaveAutomaticExternalUpdatesOperationCompleted = AddressOf Me.OnSaveAutomaticExternalUpdatesOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or an error arrives, it calls the
            ' stored delegate with an InvokeCompletedEventArgs, normally on the synchronization
            ' context captured when the call started.
            Me.InvokeAsync("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML}, Me.SaveAutomaticExternalUpdatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped completion argument into operation-specific event args and raises the
        ''' public event for subscribers.
        ''' </summary>
        Private Sub OnSaveAutomaticExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' VB keeps an event's handler list in a hidden field named after the event with an
            ' Event suffix. When nobody has subscribed, that field is Nothing and the result,
            ' including any error, is dropped without being raised or thrown.
            If (Not (Me.SaveAutomaticExternalUpdatesCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across as they arrived. A
                ' failed call still raises this event with its exception in Error, so handlers
                ' should look at Error and Cancelled first.
                RaiseEvent SaveAutomaticExternalUpdatesCompleted(Me, New SaveAutomaticExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveApprovalExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveApprovalExternalUpdates(ByVal UpdateDataXML As String) As String
            ' Invoke blocks until the server answers and throws any SOAP fault as an exception
            ' here. The string must match this method's own name, because Invoke finds the SOAP
            ' action and namespaces from the attributes on the client method of that name.
            Dim results() As Object = Me.Invoke("SaveApprovalExternalUpdates", New Object() {UpdateDataXML})
            ' Index 0 is the only slot read because the method has no ByRef parameters. A null
            ' reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveApprovalExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as the blocking SaveApprovalExternalUpdates, but control returns at
            ' once. The outcome, including exceptions, is collected only by
            ' EndSaveApprovalExternalUpdates with this IAsyncResult.
            Return Me.BeginInvoke("SaveApprovalExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveApprovalExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveApprovalExternalUpdates. EndInvoke waits
            ' for completion and rethrows errors from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string result sits in slot 0 of the returned array, as in the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveApprovalExternalUpdatesAsync(ByVal UpdateDataXML As String)
            ' Convenience overload that supplies no userState, so completion handlers receive
            ' Nothing as UserState.
            Me.SaveApprovalExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveApprovalExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' Lazy one-time setup of the shared completion delegate. After the first call this
            ' branch is skipped, and later calls reuse the same delegate.
            If (Me.SaveApprovalExternalUpdatesOperationCompleted Is Nothing) Then
                Me.SaveApprovalExternalUpdatesOperationCompleted = AddressOf Me.OnSaveApprovalExternalUpdatesOperationCompleted
            End If
            ' Errors are not thrown from here. They come back in the Error property of the
            ' completed event's arguments.
            Me.InvokeAsync("SaveApprovalExternalUpdates", New Object() {UpdateDataXML}, Me.SaveApprovalExternalUpdatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the approval-updates call finishes and forwards the outcome to subscribers of
        ''' SaveApprovalExternalUpdatesCompleted.
        ''' </summary>
        Private Sub OnSaveApprovalExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is discarded, so callers that need the result
            ' must subscribe before calling SaveApprovalExternalUpdatesAsync.
            If (Not (Me.SaveApprovalExternalUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given at call time comes back unchanged in UserState, which lets a
                ' handler match this completion to the call that started it.
                RaiseEvent SaveApprovalExternalUpdatesCompleted(Me, New SaveApprovalExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorThreshold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRiskFactorThreshold(ByVal rfThreshold As String) As String
            ' rfThreshold is sent as one string. The proxy does not check its content, so an empty
            ' or Nothing value goes out as given.
            Dim results() As Object = Me.Invoke("SaveRiskFactorThreshold", New Object() {rfThreshold})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactorThreshold(ByVal rfThreshold As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveRiskFactorThreshold without blocking. Pair it with
            ' EndSaveRiskFactorThreshold to get the result or the exception.
            Return Me.BeginInvoke("SaveRiskFactorThreshold", New Object() {rfThreshold}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactorThreshold(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call finishes if it has not already, then returns the raw result
            ' array or rethrows the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 carries the service's string reply. Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdAsync(ByVal rfThreshold As String)
            ' Delegates to the two-argument overload with no caller token.
            Me.SaveRiskFactorThresholdAsync(rfThreshold, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdAsync(ByVal rfThreshold As String, ByVal userState As Object)
            ' One delegate per operation and per proxy instance, created here only on first use.
            If (Me.SaveRiskFactorThresholdOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorThresholdOperationCompleted = AddressOf Me.OnSaveRiskFactorThresholdOperationCompleted
            End If
            ' The single-element array carries rfThreshold in the only parameter position of the
            ' web method.
            Me.InvokeAsync("SaveRiskFactorThreshold", New Object() {rfThreshold}, Me.SaveRiskFactorThresholdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveRiskFactorThreshold, invoked through the stored delegate once
        ''' InvokeAsync finishes.
        ''' </summary>
        Private Sub OnSaveRiskFactorThresholdOperationCompleted(ByVal arg As Object)
            ' Skips raising when there are no subscribers, which also means an error from the call
            ' goes unreported.
            If (Not (Me.SaveRiskFactorThresholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four completion values in SaveRiskFactorThresholdCompletedEventArgs,
                ' keeping Error and Cancelled alongside the results.
                RaiseEvent SaveRiskFactorThresholdCompleted(Me, New SaveRiskFactorThresholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertificationHistory(ByVal StateWicID As String) As String
            ' StateWicID is passed through as an unparsed string. The reply is whatever string the
            ' service returns for that identifier.
            Dim results() As Object = Me.Invoke("GetCertificationHistory", New Object() {StateWicID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertificationHistory(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetCertificationHistory. The IAsyncResult must be handed to
            ' EndGetCertificationHistory to read the history string.
            Return Me.BeginInvoke("GetCertificationHistory", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertificationHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and collects the reply. Exceptions from the call are raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string at index 0 of the reply array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertificationHistoryAsync(ByVal StateWicID As String)
            ' Calls the full overload with userState set to Nothing.
            Me.GetCertificationHistoryAsync(StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertificationHistoryAsync(ByVal StateWicID As String, ByVal userState As Object)
            ' Creates the completion delegate once and stores it for all later
            ' GetCertificationHistory calls on this instance.
            If (Me.GetCertificationHistoryOperationCompleted Is Nothing) Then
                Me.GetCertificationHistoryOperationCompleted = AddressOf Me.OnGetCertificationHistoryOperationCompleted
            End If
            ' The history request goes out on a background operation, and the result is delivered
            ' through GetCertificationHistoryCompleted.
            Me.InvokeAsync("GetCertificationHistory", New Object() {StateWicID}, Me.GetCertificationHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs from InvokeAsync and republishes it as the typed
        ''' GetCertificationHistoryCompleted event.
        ''' </summary>
        Private Sub OnGetCertificationHistoryOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.GetCertificationHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState travels back in UserState so that concurrent history
                ' lookups can be told apart.
                RaiseEvent GetCertificationHistoryCompleted(Me, New GetCertificationHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadBMI", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadBMI(ByVal ReportingCYM As String) As String
            ' ReportingCYM is passed through as an unparsed string. The proxy neither formats nor
            ' checks it.
            Dim results() As Object = Me.Invoke("LoadBMI", New Object() {ReportingCYM})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadBMI(ByVal ReportingCYM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of LoadBMI. Call EndLoadBMI with the returned IAsyncResult to
            ' obtain the reply.
            Return Me.BeginInvoke("LoadBMI", New Object() {ReportingCYM}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadBMI(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke completes the LoadBMI call begun by BeginLoadBMI and rethrows its error,
            ' if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply's first and only element is the string result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadBMIAsync(ByVal ReportingCYM As String)
            ' Starts LoadBMI asynchronously with no caller token.
            Me.LoadBMIAsync(ReportingCYM, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadBMIAsync(ByVal ReportingCYM As String, ByVal userState As Object)
            ' First use sets the shared LoadBMI completion delegate, and every later call reuses
            ' it.
            If (Me.LoadBMIOperationCompleted Is Nothing) Then
                Me.LoadBMIOperationCompleted = AddressOf Me.OnLoadBMIOperationCompleted
            End If
            ' Sends ReportingCYM as the sole argument. The result arrives through
            ' OnLoadBMIOperationCompleted.
            Me.InvokeAsync("LoadBMI", New Object() {ReportingCYM}, Me.LoadBMIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the raw InvokeAsync completion to the public LoadBMICompleted event.
        ''' </summary>
        Private Sub OnLoadBMIOperationCompleted(ByVal arg As Object)
            ' Skips raising when LoadBMICompleted has no subscribers.
            If (Not (Me.LoadBMICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands Results, Error, Cancelled and UserState to LoadBMICompletedEventArgs as
                ' received.
                RaiseEvent LoadBMICompleted(Me, New LoadBMICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationDetail", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertificationDetail(ByVal CertificationID As Integer) As String
            ' CertificationID is boxed into the object array as an Integer and serialized as an
            ' XML integer, unlike the string arguments of the other operations here. For example,
            ' 42 goes out as the text 42 in its element.
            Dim results() As Object = Me.Invoke("GetCertificationDetail", New Object() {CertificationID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertificationDetail(ByVal CertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetCertificationDetail without waiting. The Integer is boxed in the argument
            ' array just as in the blocking call.
            Return Me.BeginInvoke("GetCertificationDetail", New Object() {CertificationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertificationDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the detail reply for the IAsyncResult from BeginGetCertificationDetail and
            ' rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The detail comes back as a string in slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertificationDetailAsync(ByVal CertificationID As Integer)
            ' Uses the full overload with no userState.
            Me.GetCertificationDetailAsync(CertificationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertificationDetailAsync(ByVal CertificationID As Integer, ByVal userState As Object)
            ' The GetCertificationDetail completion delegate is created once here and reused
            ' afterwards.
            If (Me.GetCertificationDetailOperationCompleted Is Nothing) Then
                Me.GetCertificationDetailOperationCompleted = AddressOf Me.OnGetCertificationDetailOperationCompleted
            End If
            ' The boxed CertificationID is sent, and the completion goes to the stored delegate
            ' along with userState.
            Me.InvokeAsync("GetCertificationDetail", New Object() {CertificationID}, Me.GetCertificationDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCertificationDetailCompleted with the outcome of the async call.
        ''' </summary>
        Private Sub OnGetCertificationDetailOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result and any error are not delivered anywhere.
            If (Not (Me.GetCertificationDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args keep Error and Cancelled, so handlers can detect a failed detail
                ' lookup.
                RaiseEvent GetCertificationDetailCompleted(Me, New GetCertificationDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorThresholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRiskFactorThresholds(ByVal rfThresholds As String) As String
            ' SaveRiskFactorThresholds differs from SaveRiskFactorThreshold only by its trailing
            ' s. This string selects which web method is called, so mixing the two sends the data
            ' to the other operation.
            Dim results() As Object = Me.Invoke("SaveRiskFactorThresholds", New Object() {rfThresholds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactorThresholds(ByVal rfThresholds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the plural threshold save without blocking. The result is collected with
            ' EndSaveRiskFactorThresholds.
            Return Me.BeginInvoke("SaveRiskFactorThresholds", New Object() {rfThresholds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactorThresholds(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the plural save to finish and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string reply from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdsAsync(ByVal rfThresholds As String)
            ' Forwards to the overload taking userState, passing Nothing.
            Me.SaveRiskFactorThresholdsAsync(rfThresholds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorThresholdsAsync(ByVal rfThresholds As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation, separate from the one
            ' used by SaveRiskFactorThresholdAsync.
            If (Me.SaveRiskFactorThresholdsOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorThresholdsOperationCompleted = AddressOf Me.OnSaveRiskFactorThresholdsOperationCompleted
            End If
            ' rfThresholds is sent as one string argument. The reply reaches
            ' OnSaveRiskFactorThresholdsOperationCompleted.
            Me.InvokeAsync("SaveRiskFactorThresholds", New Object() {rfThresholds}, Me.SaveRiskFactorThresholdsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Publishes the plural threshold save's completion as SaveRiskFactorThresholdsCompleted.
        ''' </summary>
        Private Sub OnSaveRiskFactorThresholdsOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no handler has been added.
            If (Not (Me.SaveRiskFactorThresholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes through the original userState so handlers can match replies to requests.
                RaiseEvent SaveRiskFactorThresholdsCompleted(Me, New SaveRiskFactorThresholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchClinic(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' The thirteen values must stay in this order, agencyId first and AuthRepMiddleInitial
            ' last, because wrapped literal serialization maps array slot n to the nth declared
            ' parameter. Swapping lastName and firstName would still compile but would send each
            ' name in the other's element.
            Dim results() As Object = Me.Invoke("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchClinic(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same thirteen-slot argument array as SearchClinic. callback and
            ' asyncState are passed to BeginInvoke separately and are never sent as search fields.
            Return Me.BeginInvoke("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the clinic search for this IAsyncResult. A SOAP fault from the search is
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The search result string is in slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchClinicAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Appends Nothing as the fourteenth argument, the userState, and keeps the thirteen
            ' search fields in their declared order.
            Me.SearchClinicAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchClinicAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' The SearchClinic completion delegate is created here on the first asynchronous
            ' search and shared by all later ones.
            If (Me.SearchClinicOperationCompleted Is Nothing) Then
                Me.SearchClinicOperationCompleted = AddressOf Me.OnSearchClinicOperationCompleted
            End If
            ' Uses the same argument order as the blocking SearchClinic. userState goes to
            ' InvokeAsync, not into the request.
            Me.InvokeAsync("SearchClinic", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchClinicOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the finished clinic search into a SearchClinicCompleted event.
        ''' </summary>
        Private Sub OnSearchClinicOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event, so an asynchronous search result can be lost if no
            ' handler is attached first.
            If (Not (Me.SearchClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler tie each result to the search that produced it when
                ' several searches overlap.
                RaiseEvent SearchClinicCompleted(Me, New SearchClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStaffESignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStaffESignature(ByVal StaffESignature As String) As String
            ' StaffESignature travels as a single string. The proxy applies no encoding or
            ' validation of its own beyond XML serialization.
            Dim results() As Object = Me.Invoke("SaveStaffESignature", New Object() {StaffESignature})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStaffESignature(ByVal StaffESignature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the e-signature save without blocking. Finish it with EndSaveStaffESignature.
            Return Me.BeginInvoke("SaveStaffESignature", New Object() {StaffESignature}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStaffESignature(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the e-signature save and rethrows any error raised by the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStaffESignatureAsync(ByVal StaffESignature As String)
            ' Calls the userState overload with Nothing.
            Me.SaveStaffESignatureAsync(StaffESignature, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStaffESignatureAsync(ByVal StaffESignature As String, ByVal userState As Object)
            ' One-time creation of the e-signature completion delegate, reused for later saves on
            ' this instance.
            If (Me.SaveStaffESignatureOperationCompleted Is Nothing) Then
                Me.SaveStaffESignatureOperationCompleted = AddressOf Me.OnSaveStaffESignatureOperationCompleted
            End If
            ' Sends the signature string. The outcome comes back through
            ' OnSaveStaffESignatureOperationCompleted.
            Me.InvokeAsync("SaveStaffESignature", New Object() {StaffESignature}, Me.SaveStaffESignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveStaffESignatureCompleted with the typed completion values.
        ''' </summary>
        Private Sub OnSaveStaffESignatureOperationCompleted(ByVal arg As Object)
            ' Raises nothing when SaveStaffESignatureCompleted has no handlers.
            If (Not (Me.SaveStaffESignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried through, so a failed save is visible to handlers
                ' rather than thrown.
                RaiseEvent SaveStaffESignatureCompleted(Me, New SaveStaffESignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchOnSite", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchOnSite(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' Takes the same thirteen parameters in the same order as SearchClinic, but names the
            ' SearchOnSite web method, so the request goes to a different SOAP action.
            Dim results() As Object = Me.Invoke("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchOnSite(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking SearchOnSite. callback and asyncState stay
            ' outside the request.
            Return Me.BeginInvoke("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchOnSite(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the on-site search for this IAsyncResult and rethrows any SOAP fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The on-site search result is the string in the reply's first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchOnSiteAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Forwards all thirteen search fields unchanged and adds Nothing as userState.
            Me.SearchOnSiteAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchOnSiteAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' The on-site search completion delegate is created on first use and kept for later
            ' calls on this proxy.
            If (Me.SearchOnSiteOperationCompleted Is Nothing) Then
                Me.SearchOnSiteOperationCompleted = AddressOf Me.OnSearchOnSiteOperationCompleted
            End If
            ' The result reaches OnSearchOnSiteOperationCompleted through the stored delegate,
            ' with userState passed back unchanged.
            Me.InvokeAsync("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchOnSiteOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
