' Wraps calls to a remote SOAP service for questionnaires, high-risk volume scores, clinic status,
' service sites, the state profile and staff activity; every remote call here returns a String
' except the delete, which returns nothing. Most operations come in three forms that share one
' wire call: a blocking method carrying the SOAP attributes that sends its arguments through
' Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and Async overloads built on
' InvokeAsync that report through an XxxCompleted event. The operation name string passed to the
' base class must match the attributed method's name. The order of items in each argument array
' must match the server method's parameter order.
Namespace SystemServices

    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event is raised only from its matching OnXxxOperationCompleted handler, once per
        ''' Async call that finishes, and only if at least one handler is attached at that moment.
        ''' </summary>
        Public Event AreClinicsOnlineCompleted As AreClinicsOnlineCompletedEventHandler
        Public Event DeleteHighRiskVolumeScoreCompleted As DeleteHighRiskVolumeScoreCompletedEventHandler
        Public Event GetAllHighRiskVolumeScoresCompleted As GetAllHighRiskVolumeScoresCompletedEventHandler
        Public Event GetQuestionaireCommentsCompleted As GetQuestionaireCommentsCompletedEventHandler
        Public Event GetQuestionaireSummaryCompleted As GetQuestionaireSummaryCompletedEventHandler
        Public Event GetServiceSitesForUserCompleted As GetServiceSitesForUserCompletedEventHandler
        Public Event GetStateProfileCompleted As GetStateProfileCompletedEventHandler
        Public Event IsClinicsUsedByAnotherUserCompleted As IsClinicsUsedByAnotherUserCompletedEventHandler
        Public Event RecordStaffActivityCompleted As RecordStaffActivityCompletedEventHandler
        Public Event SaveHighRiskVolumeScoreCompleted As SaveHighRiskVolumeScoreCompletedEventHandler
        Public Event SaveSurveyQuestionaireCompleted As SaveSurveyQuestionaireCompletedEventHandler

        ''' <summary>
        ''' Starts the survey save without blocking; the result arrives later through
        ''' SaveSurveyQuestionaireCompleted, and userState is handed back in the event args so the
        ''' caller can tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub SaveSurveyQuestionaireAsync(ByVal surveyRespondent As String, ByVal surveyResponses As String, ByVal userState As Object)
            ' The completion delegate is built on the first call and cached, so later calls reuse
            ' one delegate instead of allocating a new one each time.
            If (Me.SaveSurveyQuestionaireOperationCompleted Is Nothing) Then
                Me.SaveSurveyQuestionaireOperationCompleted = AddressOf Me.OnSaveSurveyQuestionaireOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion handler
            ' runs on that context, for example the UI thread. A userState that is already in use
            ' by a pending call is rejected by the base class, so give each overlapping call a
            ' distinct state object or Nothing.
            Me.InvokeAsync("SaveSurveyQuestionaire", New Object() {surveyRespondent, surveyResponses}, Me.SaveSurveyQuestionaireOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives an InvokeCompletedEventArgs from the base class and turns it into the
        ''' operation's typed event args.
        ''' </summary>
        Private Sub OnSaveSurveyQuestionaireOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field VB creates for the event; with no subscriber the
            ' results, any error and the cancel flag are dropped without being seen.
            If (Not (Me.SaveSurveyQuestionaireCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed through unchanged, so the event args see the
                ' server's return value at index 0. Error is set instead when the call fails, for
                ' example on a SOAP fault or a network failure.
                RaiseEvent SaveSurveyQuestionaireCompleted(Me, New SaveSurveyQuestionaireCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attributes set the SOAP action, the request and response namespaces, literal
        ''' encoding and the wrapped parameter style, and these must match what the server expects.
        ''' The Begin and Async forms have no attributes of their own: they pick up these settings
        ''' because they pass the same operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetQuestionaireSummary", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetQuestionaireSummary(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' Blocks until the server replies, and throws on a fault or a transport error instead
            ' of returning. The two IDs travel in this order, so swapping them in the array would
            ' send each value in the other one's slot.
            Dim results() As Object = Me.Invoke("GetQuestionaireSummary", New Object() {agencyId, serviceSiteId})
            ' Invoke returns the return value followed by any out values; this operation has no
            ' out values, so index 0 holds the String. A missing return value casts to Nothing
            ' rather than throwing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same call as GetQuestionaireSummary without blocking; callback runs when the
        ''' reply arrives, and asyncState is exposed on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetQuestionaireSummary(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetQuestionaireSummary", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Give it the IAsyncResult from BeginGetQuestionaireSummary. It waits if the call has not
        ''' finished yet and rethrows any error the call hit.
        ''' </summary>
        Public Function EndGetQuestionaireSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, which leaves nothing in the event
        ''' args to tell overlapping summary requests apart.
        ''' </summary>
        Public Overloads Sub GetQuestionaireSummaryAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            Me.GetQuestionaireSummaryAsync(agencyId, serviceSiteId, Nothing)
        End Sub

        ''' <summary>
        ''' Non-blocking form whose result arrives through GetQuestionaireSummaryCompleted; the
        ''' completion delegate is created once and then reused.
        ''' </summary>
        Public Overloads Sub GetQuestionaireSummaryAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            If (Me.GetQuestionaireSummaryOperationCompleted Is Nothing) Then
                Me.GetQuestionaireSummaryOperationCompleted = AddressOf Me.OnGetQuestionaireSummaryOperationCompleted
            End If
            ' Sends the same two-element argument array as the blocking method, so both forms
            ' reach the server identically.
            Me.InvokeAsync("GetQuestionaireSummary", New Object() {agencyId, serviceSiteId}, Me.GetQuestionaireSummaryOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips building event args when nobody listens; otherwise it copies the results, the
        ''' error, the cancel flag and userState into GetQuestionaireSummaryCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetQuestionaireSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQuestionaireSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuestionaireSummaryCompleted(Me, New GetQuestionaireSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation takes no arguments, yet it still uses the wrapped literal style, so the
        ''' request body is an empty wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetQuestionaireComments", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetQuestionaireComments() As String
            ' New Object(-1) {} gives an upper bound of -1, which is an array of zero elements;
            ' this matches the operation's empty parameter list. Passing Nothing in its place
            ' would not be the same thing.
            Dim results() As Object = Me.Invoke("GetQuestionaireComments", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same empty argument array as the blocking form; only callback and asyncState vary per
        ''' call.
        ''' </summary>
        Public Function BeginGetQuestionaireComments(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetQuestionaireComments", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the call begun by BeginGetQuestionaireComments and returns the String at index
        ''' 0 of the results, rethrowing any failure.
        ''' </summary>
        Public Function EndGetQuestionaireComments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passing Nothing as userState means the completion event carries no per-call marker.
        ''' </summary>
        Public Overloads Sub GetQuestionaireCommentsAsync()
            Me.GetQuestionaireCommentsAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Lazily caches the completion delegate, then queues the call; the reply arrives through
        ''' GetQuestionaireCommentsCompleted on the captured context.
        ''' </summary>
        Public Overloads Sub GetQuestionaireCommentsAsync(ByVal userState As Object)
            If (Me.GetQuestionaireCommentsOperationCompleted Is Nothing) Then
                Me.GetQuestionaireCommentsOperationCompleted = AddressOf Me.OnGetQuestionaireCommentsOperationCompleted
            End If
            Me.InvokeAsync("GetQuestionaireComments", New Object(-1) {}, Me.GetQuestionaireCommentsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base class's completion args into
        ''' GetQuestionaireCommentsCompletedEventArgs, but only when a handler is attached.
        ''' </summary>
        Private Sub OnGetQuestionaireCommentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQuestionaireCommentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuestionaireCommentsCompleted(Me, New GetQuestionaireCommentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless operation that uses the same attribute set as the others; the SOAP action
        ''' is built from the service namespace plus the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetStateProfile", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetStateProfile() As String
            ' Sends an empty argument list (zero elements, upper bound -1) and blocks until the
            ' reply arrives or an exception is thrown.
            Dim results() As Object = Me.Invoke("GetStateProfile", New Object(-1) {})
            ' The single return value sits at index 0; a non-String value there would throw
            ' InvalidCastException here.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start of GetStateProfile; pair it with exactly one EndGetStateProfile call
        ''' that uses the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetStateProfile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStateProfile", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the call completes if needed, then returns the server's String or rethrows
        ''' the failure.
        ''' </summary>
        Public Function EndGetStateProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetStateProfileAsync()
            Me.GetStateProfileAsync(Nothing)
        End Sub

        ''' <summary>
        ''' The callback field is assigned only while it is still Nothing, so the first call fixes
        ''' the delegate that every later call shares.
        ''' </summary>
        Public Overloads Sub GetStateProfileAsync(ByVal userState As Object)
            If (Me.GetStateProfileOperationCompleted Is Nothing) Then
                Me.GetStateProfileOperationCompleted = AddressOf Me.OnGetStateProfileOperationCompleted
            End If
            Me.InvokeAsync("GetStateProfile", New Object(-1) {}, Me.GetStateProfileOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the completion data in GetStateProfileCompletedEventArgs and raises the event on
        ''' the context captured by InvokeAsync.
        ''' </summary>
        Private Sub OnGetStateProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateProfileCompleted(Me, New GetStateProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One-argument operation that looks up service sites by the user ID string passed to it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetServiceSitesForUser", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetServiceSitesForUser(ByVal userId As String) As String
            ' The one-element array holds userId; Nothing is sent as a null value rather than
            ' being rejected here.
            Dim results() As Object = Me.Invoke("GetServiceSitesForUser", New Object() {userId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same single argument as the blocking form, followed by the APM callback and state.
        ''' </summary>
        Public Function BeginGetServiceSitesForUser(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetServiceSitesForUser", New Object() {userId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns index 0 of the results once the begun call has finished; any SOAP or transport
        ''' error surfaces here rather than in BeginGetServiceSitesForUser.
        ''' </summary>
        Public Function EndGetServiceSitesForUser(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetServiceSitesForUserAsync(ByVal userId As String)
            Me.GetServiceSitesForUserAsync(userId, Nothing)
        End Sub

        ''' <summary>
        ''' Queues the lookup through InvokeAsync; the result is delivered through
        ''' GetServiceSitesForUserCompleted, not returned.
        ''' </summary>
        Public Overloads Sub GetServiceSitesForUserAsync(ByVal userId As String, ByVal userState As Object)
            If (Me.GetServiceSitesForUserOperationCompleted Is Nothing) Then
                Me.GetServiceSitesForUserOperationCompleted = AddressOf Me.OnGetServiceSitesForUserOperationCompleted
            End If
            Me.InvokeAsync("GetServiceSitesForUser", New Object() {userId}, Me.GetServiceSitesForUserOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetServiceSitesForUserCompleted with the base class's results, error, cancel flag
        ''' and userState, and does nothing when the event has no subscribers.
        ''' </summary>
        Private Sub OnGetServiceSitesForUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServiceSitesForUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServiceSitesForUserCompleted(Me, New GetServiceSitesForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Five-parameter operation; unlike most calls here, it mixes an Integer with four String
        ''' values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/RecordStaffActivity", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function RecordStaffActivity(ByVal Type As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Occurances As Integer, ByVal User As String) As String
            ' Argument order is Type, AgencyId, ServiceSiteId, Occurances, User, and it must match
            ' the server's order. Occurances is boxed into the Object array and serialized as an
            ' integer, so a count such as 3 is sent as a number, not as text.
            Dim results() As Object = Me.Invoke("RecordStaffActivity", New Object() {Type, AgencyId, ServiceSiteId, Occurances, User})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Carries the same five arguments in the same order as the blocking form, then the
        ''' callback and state.
        ''' </summary>
        Public Function BeginRecordStaffActivity(ByVal Type As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Occurances As Integer, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecordStaffActivity", New Object() {Type, AgencyId, ServiceSiteId, Occurances, User}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Retrieves the String reply of the activity record once the begun call completes,
        ''' rethrowing any failure.
        ''' </summary>
        Public Function EndRecordStaffActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes the five values through unchanged with a Nothing userState.
        ''' </summary>
        Public Overloads Sub RecordStaffActivityAsync(ByVal Type As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Occurances As Integer, ByVal User As String)
            Me.RecordStaffActivityAsync(Type, AgencyId, ServiceSiteId, Occurances, User, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate on first use, then sends the five-value array through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub RecordStaffActivityAsync(ByVal Type As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Occurances As Integer, ByVal User As String, ByVal userState As Object)
            If (Me.RecordStaffActivityOperationCompleted Is Nothing) Then
                Me.RecordStaffActivityOperationCompleted = AddressOf Me.OnRecordStaffActivityOperationCompleted
            End If
            Me.InvokeAsync("RecordStaffActivity", New Object() {Type, AgencyId, ServiceSiteId, Occurances, User}, Me.RecordStaffActivityOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' When a handler is attached, turns the raw completion into
        ''' RecordStaffActivityCompletedEventArgs.
        ''' </summary>
        Private Sub OnRecordStaffActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecordStaffActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecordStaffActivityCompleted(Me, New RecordStaffActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the clinic list already serialized into one string along with the current user
        ''' name; this proxy does not inspect or build either value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/IsClinicsUsedByAnotherUser", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function IsClinicsUsedByAnotherUser(ByVal serializedClinics As String, ByVal currentUserName As String) As String
            ' serializedClinics goes first and currentUserName second; the reply is a String, not
            ' a Boolean, so the caller interprets it.
            Dim results() As Object = Me.Invoke("IsClinicsUsedByAnotherUser", New Object() {serializedClinics, currentUserName})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start with the same two arguments; asyncState comes back on the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginIsClinicsUsedByAnotherUser(ByVal serializedClinics As String, ByVal currentUserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsClinicsUsedByAnotherUser", New Object() {serializedClinics, currentUserName}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the call begun by BeginIsClinicsUsedByAnotherUser and returns element 0 of the
        ''' results.
        ''' </summary>
        Public Function EndIsClinicsUsedByAnotherUser(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Overload that supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub IsClinicsUsedByAnotherUserAsync(ByVal serializedClinics As String, ByVal currentUserName As String)
            Me.IsClinicsUsedByAnotherUserAsync(serializedClinics, currentUserName, Nothing)
        End Sub

        ''' <summary>
        ''' Reuses the cached completion delegate after the first call and queues the request; the
        ''' reply comes through IsClinicsUsedByAnotherUserCompleted.
        ''' </summary>
        Public Overloads Sub IsClinicsUsedByAnotherUserAsync(ByVal serializedClinics As String, ByVal currentUserName As String, ByVal userState As Object)
            If (Me.IsClinicsUsedByAnotherUserOperationCompleted Is Nothing) Then
                Me.IsClinicsUsedByAnotherUserOperationCompleted = AddressOf Me.OnIsClinicsUsedByAnotherUserOperationCompleted
            End If
            Me.InvokeAsync("IsClinicsUsedByAnotherUser", New Object() {serializedClinics, currentUserName}, Me.IsClinicsUsedByAnotherUserOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds the typed event args from the InvokeCompletedEventArgs only if something
        ''' subscribes to IsClinicsUsedByAnotherUserCompleted.
        ''' </summary>
        Private Sub OnIsClinicsUsedByAnotherUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsClinicsUsedByAnotherUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsClinicsUsedByAnotherUserCompleted(Me, New IsClinicsUsedByAnotherUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The score is passed as one string, so its format is agreed between the caller and the
        ''' server, not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveHighRiskVolumeScore", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveHighRiskVolumeScore(ByVal highRiskVolumeScore As String) As String
            ' Sends the single score string and blocks; the String reply at index 0 is returned to
            ' the caller.
            Dim results() As Object = Me.Invoke("SaveHighRiskVolumeScore", New Object() {highRiskVolumeScore})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the save without waiting; finish it with EndSaveHighRiskVolumeScore.
        ''' </summary>
        Public Function BeginSaveHighRiskVolumeScore(ByVal highRiskVolumeScore As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHighRiskVolumeScore", New Object() {highRiskVolumeScore}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for completion, then returns the String at index 0 of the results or rethrows the
        ''' failure.
        ''' </summary>
        Public Function EndSaveHighRiskVolumeScore(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing.
        ''' </summary>
        Public Overloads Sub SaveHighRiskVolumeScoreAsync(ByVal highRiskVolumeScore As String)
            Me.SaveHighRiskVolumeScoreAsync(highRiskVolumeScore, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up the cached delegate on first use and queues the save through InvokeAsync.
        ''' </summary>
        Public Overloads Sub SaveHighRiskVolumeScoreAsync(ByVal highRiskVolumeScore As String, ByVal userState As Object)
            If (Me.SaveHighRiskVolumeScoreOperationCompleted Is Nothing) Then
                Me.SaveHighRiskVolumeScoreOperationCompleted = AddressOf Me.OnSaveHighRiskVolumeScoreOperationCompleted
            End If
            Me.InvokeAsync("SaveHighRiskVolumeScore", New Object() {highRiskVolumeScore}, Me.SaveHighRiskVolumeScoreOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveHighRiskVolumeScoreCompleted with the reply, error, cancel flag and userState
        ''' when a listener exists.
        ''' </summary>
        Private Sub OnSaveHighRiskVolumeScoreOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHighRiskVolumeScoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHighRiskVolumeScoreCompleted(Me, New SaveHighRiskVolumeScoreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Parameterless fetch of every stored score; the server returns them as one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAllHighRiskVolumeScores", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetAllHighRiskVolumeScores() As String
            ' An empty argument array (zero elements) is sent, and the reply's first element is
            ' cast to String.
            Dim results() As Object = Me.Invoke("GetAllHighRiskVolumeScores", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' APM start of the fetch; no operation arguments, only the callback and state.
        ''' </summary>
        Public Function BeginGetAllHighRiskVolumeScores(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllHighRiskVolumeScores", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the full score string once the begun call has finished.
        ''' </summary>
        Public Function EndGetAllHighRiskVolumeScores(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetAllHighRiskVolumeScoresAsync()
            Me.GetAllHighRiskVolumeScoresAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate once, then queues the fetch; the result arrives through
        ''' GetAllHighRiskVolumeScoresCompleted.
        ''' </summary>
        Public Overloads Sub GetAllHighRiskVolumeScoresAsync(ByVal userState As Object)
            If (Me.GetAllHighRiskVolumeScoresOperationCompleted Is Nothing) Then
                Me.GetAllHighRiskVolumeScoresOperationCompleted = AddressOf Me.OnGetAllHighRiskVolumeScoresOperationCompleted
            End If
            Me.InvokeAsync("GetAllHighRiskVolumeScores", New Object(-1) {}, Me.GetAllHighRiskVolumeScoresOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps and raises the completion only when the event has a handler.
        ''' </summary>
        Private Sub OnGetAllHighRiskVolumeScoresOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllHighRiskVolumeScoresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllHighRiskVolumeScoresCompleted(Me, New GetAllHighRiskVolumeScoresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The only operation here declared as a Sub, because the server returns no value; success
        ''' is signalled only by the absence of an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteHighRiskVolumeScore", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub DeleteHighRiskVolumeScore(ByVal highRiskVolumeScore As String)
            ' The Invoke result is ignored because the reply carries no return value; a fault
            ' still throws here.
            Me.Invoke("DeleteHighRiskVolumeScore", New Object() {highRiskVolumeScore})
        End Sub

        ''' <summary>
        ''' Starts the delete without blocking; the IAsyncResult must later be passed to
        ''' EndDeleteHighRiskVolumeScore.
        ''' </summary>
        Public Function BeginDeleteHighRiskVolumeScore(ByVal highRiskVolumeScore As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteHighRiskVolumeScore", New Object() {highRiskVolumeScore}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke is still needed even though nothing is returned: it waits for completion and
        ''' rethrows any error from the delete.
        ''' </summary>
        Public Sub EndDeleteHighRiskVolumeScore(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteHighRiskVolumeScoreAsync(ByVal highRiskVolumeScore As String)
            Me.DeleteHighRiskVolumeScoreAsync(highRiskVolumeScore, Nothing)
        End Sub

        ''' <summary>
        ''' Queues the delete with the lazily cached completion delegate; the outcome is reported
        ''' through DeleteHighRiskVolumeScoreCompleted.
        ''' </summary>
        Public Overloads Sub DeleteHighRiskVolumeScoreAsync(ByVal highRiskVolumeScore As String, ByVal userState As Object)
            If (Me.DeleteHighRiskVolumeScoreOperationCompleted Is Nothing) Then
                Me.DeleteHighRiskVolumeScoreOperationCompleted = AddressOf Me.OnDeleteHighRiskVolumeScoreOperationCompleted
            End If
            Me.InvokeAsync("DeleteHighRiskVolumeScore", New Object() {highRiskVolumeScore}, Me.DeleteHighRiskVolumeScoreOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Reports completion only to subscribers; with none attached, a failed delete gives no
        ''' sign.
        ''' </summary>
        Private Sub OnDeleteHighRiskVolumeScoreOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteHighRiskVolumeScoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs, which has no results slot, because the
                ' delete returns no value; only the error, cancel flag and userState are passed
                ' on.
                RaiseEvent DeleteHighRiskVolumeScoreCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes an agency ID and a clinic ID and returns the server's answer as a String, not a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/AreClinicsOnline", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function AreClinicsOnline(ByVal agencyId As String, ByVal clinicId As String) As String
            ' agencyId is sent first and clinicId second; the reply at index 0 is cast to String.
            Dim results() As Object = Me.Invoke("AreClinicsOnline", New Object() {agencyId, clinicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start with the same two arguments in the same order.
        ''' </summary>
        Public Function BeginAreClinicsOnline(ByVal agencyId As String, ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AreClinicsOnline", New Object() {agencyId, clinicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Finishes the begun call and returns its String, rethrowing any error from the round
        ''' trip.
        ''' </summary>
        Public Function EndAreClinicsOnline(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub AreClinicsOnlineAsync(ByVal agencyId As String, ByVal clinicId As String)
            Me.AreClinicsOnlineAsync(agencyId, clinicId, Nothing)
        End Sub

        ''' <summary>
        ''' Builds the completion delegate on the first call only, then queues the request through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub AreClinicsOnlineAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal userState As Object)
            If (Me.AreClinicsOnlineOperationCompleted Is Nothing) Then
                Me.AreClinicsOnlineOperationCompleted = AddressOf Me.OnAreClinicsOnlineOperationCompleted
            End If
            Me.InvokeAsync("AreClinicsOnline", New Object() {agencyId, clinicId}, Me.AreClinicsOnlineOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' When handlers exist, turns the completion into AreClinicsOnlineCompletedEventArgs and
        ''' raises AreClinicsOnlineCompleted on the captured context.
        ''' </summary>
        Private Sub OnAreClinicsOnlineOperationCompleted(ByVal arg As Object)
            If (Not (Me.AreClinicsOnlineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AreClinicsOnlineCompleted(Me, New AreClinicsOnlineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches the questions of one survey in a given language; SurveyId is an Integer, unlike
        ''' most IDs in this class, which are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetSurveyQuestions", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetSurveyQuestions(ByVal SurveyId As Integer, ByVal languageCode As String) As String
            ' SurveyId is boxed and sent as a number, for example 12 rather than the text "12",
            ' followed by languageCode.
            Dim results() As Object = Me.Invoke("GetSurveyQuestions", New Object() {SurveyId, languageCode})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' APM start with SurveyId and languageCode in the same order as the blocking call.
        ''' </summary>
        Public Function BeginGetSurveyQuestions(ByVal SurveyId As Integer, ByVal languageCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSurveyQuestions", New Object() {SurveyId, languageCode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the matching Begin call, then returns the String at index 0 or rethrows the
        ''' failure.
        ''' </summary>
        Public Function EndGetSurveyQuestions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
