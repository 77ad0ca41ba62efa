' Exposes a remote SOAP system service (surveys, grantees and their clinics, exception logs) as a
' client proxy, inheriting all transport from SoapHttpClientProtocol. Most operations come in up
' to three forms: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based Async call through InvokeAsync that ends in a matching Completed
' event. Each form packs arguments into an Object array in signature order and reads the reply
' from element 0 of the returned array. The shared state is one lazily set completion-callback
' delegate per operation plus the event handler lists, and End methods must receive the
' IAsyncResult that their own Begin method returned.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace SystemServices


Partial Public Class SystemService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Each of these twelve events is raised in exactly one place, the matching
    ''' On...OperationCompleted method, so only calls started through the matching ...Async method
    ''' ever raise it; blocking and Begin/End calls never do. VB also creates a hidden field named
    ''' after each event plus "Event" (for example AddGranteeClinicsCompletedEvent), which the
    ''' completion methods test for Nothing.
    ''' </summary>
    Public Event AddGranteeClinicsCompleted As AddGranteeClinicsCompletedEventHandler
    Public Event ClearExceptionLogsCompleted As ClearExceptionLogsCompletedEventHandler
    Public Event DeleteGranteeClinicsCompleted As DeleteGranteeClinicsCompletedEventHandler
    Public Event GetAllGranteeClinicsCompleted As GetAllGranteeClinicsCompletedEventHandler
    Public Event GetCurrentSurveyIdCompleted As GetCurrentSurveyIdCompletedEventHandler
    Public Event GetExceptionLogsCompleted As GetExceptionLogsCompletedEventHandler
    Public Event GetGranteeCompleted As GetGranteeCompletedEventHandler
    Public Event GetSurveyQuestionsCompleted As GetSurveyQuestionsCompletedEventHandler
    Public Event SaveExceptionLogCompleted As SaveExceptionLogCompletedEventHandler
    Public Event SaveGranteeCompleted As SaveGranteeCompletedEventHandler
    Public Event SaveSurveyRespondentCompleted As SaveSurveyRespondentCompletedEventHandler
    Public Event SaveSurveyResponseCompleted As SaveSurveyResponseCompletedEventHandler

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState, so the completed event arguments will
    ''' carry Nothing as UserState and this call cannot be told apart from other Nothing-state
    ''' calls.
    ''' </summary>
    Public Overloads Sub GetSurveyQuestionsAsync(ByVal SurveyId As Integer, ByVal languageCode As String)
        Me.GetSurveyQuestionsAsync(SurveyId, languageCode, Nothing)
    End Sub

    ''' <summary>
    ''' SurveyId is an Integer here while GetCurrentSurveyId returns a String, so a caller chaining
    ''' the two must convert the string first. The result arrives only through
    ''' GetSurveyQuestionsCompleted.
    ''' </summary>
    Public Overloads Sub GetSurveyQuestionsAsync(ByVal SurveyId As Integer, ByVal languageCode As String, ByVal userState As Object)
        ' The completion delegate is created on first use and then kept on this instance, so later
        ' calls reuse the same delegate instead of allocating a new one each time.
        If (Me.GetSurveyQuestionsOperationCompleted Is Nothing) Then
            Me.GetSurveyQuestionsOperationCompleted = AddressOf Me.OnGetSurveyQuestionsOperationCompleted
        End If
        ' InvokeAsync returns at once; when the reply or a failure arrives, the cached callback
        ' runs on the synchronization context that was current when this line ran (for example the
        ' UI thread in a forms application). userState is handed back unchanged and is the key
        ' that CancelAsync(userState) uses to cancel this call.
        Me.InvokeAsync("GetSurveyQuestions", New Object() {SurveyId, languageCode}, Me.GetSurveyQuestionsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs from InvokeAsync and rewraps it in the
    ''' operation-specific event argument type before raising the public event.
    ''' </summary>
    Private Sub OnGetSurveyQuestionsOperationCompleted(ByVal arg As Object)
        ' VB gives Not lower precedence than Is, so this reads as Not (X Is Nothing): the body
        ' runs only when at least one handler is attached. With no handler the reply, including
        ' any Error, is dropped without notice.
        If (Not (Me.GetSurveyQuestionsCompletedEvent) Is Nothing) Then
            ' The callback signature takes Object, so the cast recovers the
            ' InvokeCompletedEventArgs that InvokeAsync always passes to its completion callback.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled travel alongside Results, so a handler must check them before
            ' trusting the results; on failure Results may hold nothing usable.
            RaiseEvent GetSurveyQuestionsCompleted(Me, New GetSurveyQuestionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Unlike GetSurveyQuestions, this operation carries the CompressionSoapExtension attribute.
    ''' Literal use with Wrapped parameters means the request is one element named after the method,
    ''' holding each argument as a child element in signature order.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetCurrentSurveyId", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCurrentSurveyId() As String
        ' New Object(-1) {} has upper bound -1, giving a zero-length array, so the request wrapper
        ' element has no children. Invoke blocks until the reply arrives and throws if the service
        ' returns a fault or the transport fails.
        Dim results() As Object = Me.Invoke("GetCurrentSurveyId", New Object(-1) {})
        ' Element 0 of the Invoke result is the return value; CType to String yields Nothing if
        ' that element is Nothing rather than throwing.
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Starts the same request without blocking; callback runs when it finishes and asyncState is
    ''' exposed on the returned IAsyncResult.
    ''' </summary>
    Public Function BeginGetCurrentSurveyId(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCurrentSurveyId", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must receive the IAsyncResult from BeginGetCurrentSurveyId; EndInvoke waits if the call is
    ''' still running and rethrows any failure here instead of in the Begin call.
    ''' </summary>
    Public Function EndGetCurrentSurveyId(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, so the completed event carries no caller-supplied state.
    ''' </summary>
    Public Overloads Sub GetCurrentSurveyIdAsync()
        Me.GetCurrentSurveyIdAsync(Nothing)
    End Sub

    ''' <summary>
    ''' Same lazy-callback pattern as GetSurveyQuestionsAsync; the reply surfaces only through
    ''' GetCurrentSurveyIdCompleted.
    ''' </summary>
    Public Overloads Sub GetCurrentSurveyIdAsync(ByVal userState As Object)
        If (Me.GetCurrentSurveyIdOperationCompleted Is Nothing) Then
            Me.GetCurrentSurveyIdOperationCompleted = AddressOf Me.OnGetCurrentSurveyIdOperationCompleted
        End If
        Me.InvokeAsync("GetCurrentSurveyId", New Object(-1) {}, Me.GetCurrentSurveyIdOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Forwards the finished call to GetCurrentSurveyIdCompleted handlers with the raw results,
    ''' error, cancellation flag and userState.
    ''' </summary>
    Private Sub OnGetCurrentSurveyIdOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCurrentSurveyIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCurrentSurveyIdCompleted(Me, New GetCurrentSurveyIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The attribute order here is the reverse of GetCurrentSurveyId; VB attaches both attributes
    ''' either way, so listing order alone changes nothing in the language.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveSurveyResponse", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtension()>  _
    Public Function SaveSurveyResponse(ByVal surveyResponsesXML As String) As String
        ' surveyResponsesXML goes as one string argument; the serializer escapes its markup as
        ' text inside the parameter element rather than nesting it as XML nodes, and the service
        ' receives the same string back.
        Dim results() As Object = Me.Invoke("SaveSurveyResponse", New Object() {surveyResponsesXML})
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Begin form of SaveSurveyResponse; the same single-element argument array is sent, and the
    ''' IAsyncResult must later go to EndSaveSurveyResponse.
    ''' </summary>
    Public Function BeginSaveSurveyResponse(ByVal surveyResponsesXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveSurveyResponse", New Object() {surveyResponsesXML}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Blocks until the save finishes, rethrows any fault, and returns the string the service sent
    ''' as its result.
    ''' </summary>
    Public Function EndSaveSurveyResponse(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub SaveSurveyResponseAsync(ByVal surveyResponsesXML As String)
        Me.SaveSurveyResponseAsync(surveyResponsesXML, Nothing)
    End Sub

    ''' <summary>
    ''' The string reply of the save reaches the caller only through SaveSurveyResponseCompleted,
    ''' and only if a handler is attached when the call finishes.
    ''' </summary>
    Public Overloads Sub SaveSurveyResponseAsync(ByVal surveyResponsesXML As String, ByVal userState As Object)
        If (Me.SaveSurveyResponseOperationCompleted Is Nothing) Then
            Me.SaveSurveyResponseOperationCompleted = AddressOf Me.OnSaveSurveyResponseOperationCompleted
        End If
        Me.InvokeAsync("SaveSurveyResponse", New Object() {surveyResponsesXML}, Me.SaveSurveyResponseOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Rewraps the InvokeAsync result as SaveSurveyResponseCompletedEventArgs and raises it with
    ''' this proxy as the sender.
    ''' </summary>
    Private Sub OnSaveSurveyResponseOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveSurveyResponseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveSurveyResponseCompleted(Me, New SaveSurveyResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same binding style as SaveSurveyResponse: one string argument wrapped in an element named
    ''' after the method.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveSurveyRespondent", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtension()>  _
    Public Function SaveSurveyRespondent(ByVal surveyRespondentXML As String) As String
        ' Invoke maps the array to the method's parameters by position, so the single element here
        ' becomes the surveyRespondentXML element of the request.
        Dim results() As Object = Me.Invoke("SaveSurveyRespondent", New Object() {surveyRespondentXML})
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Begin form for the respondent save; pass its IAsyncResult only to EndSaveSurveyRespondent.
    ''' </summary>
    Public Function BeginSaveSurveyRespondent(ByVal surveyRespondentXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveSurveyRespondent", New Object() {surveyRespondentXML}, callback, asyncState)
    End Function

    Public Function EndSaveSurveyRespondent(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Forwards with a Nothing userState to the full overload below.
    ''' </summary>
    Public Overloads Sub SaveSurveyRespondentAsync(ByVal surveyRespondentXML As String)
        Me.SaveSurveyRespondentAsync(surveyRespondentXML, Nothing)
    End Sub

    ''' <summary>
    ''' The cached SaveSurveyRespondentOperationCompleted delegate is shared by every Async call to
    ''' this operation on this instance.
    ''' </summary>
    Public Overloads Sub SaveSurveyRespondentAsync(ByVal surveyRespondentXML As String, ByVal userState As Object)
        If (Me.SaveSurveyRespondentOperationCompleted Is Nothing) Then
            Me.SaveSurveyRespondentOperationCompleted = AddressOf Me.OnSaveSurveyRespondentOperationCompleted
        End If
        Me.InvokeAsync("SaveSurveyRespondent", New Object() {surveyRespondentXML}, Me.SaveSurveyRespondentOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Skips all work, including the cast and allocation, when nobody listens to
    ''' SaveSurveyRespondentCompleted.
    ''' </summary>
    Private Sub OnSaveSurveyRespondentOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveSurveyRespondentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveSurveyRespondentCompleted(Me, New SaveSurveyRespondentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes no arguments; the reply is one string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetGrantee", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtension()>  _
    Public Function GetGrantee() As String
        ' The empty array sends an empty wrapper element; any fault surfaces as an exception
        ' thrown from Invoke.
        Dim results() As Object = Me.Invoke("GetGrantee", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Non-blocking form of GetGrantee with no request arguments.
    ''' </summary>
    Public Function BeginGetGrantee(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetGrantee", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns Nothing if the reply's result element is Nothing, since CType to String passes
    ''' Nothing through.
    ''' </summary>
    Public Function EndGetGrantee(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub GetGranteeAsync()
        Me.GetGranteeAsync(Nothing)
    End Sub

    ''' <summary>
    ''' The grantee string arrives only via GetGranteeCompleted; Cancelled and Error on those
    ''' arguments tell a failed or cancelled call from a successful one.
    ''' </summary>
    Public Overloads Sub GetGranteeAsync(ByVal userState As Object)
        If (Me.GetGranteeOperationCompleted Is Nothing) Then
            Me.GetGranteeOperationCompleted = AddressOf Me.OnGetGranteeOperationCompleted
        End If
        Me.InvokeAsync("GetGrantee", New Object(-1) {}, Me.GetGranteeOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises GetGranteeCompleted only when at least one handler is attached.
    ''' </summary>
    Private Sub OnGetGranteeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetGranteeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetGranteeCompleted(Me, New GetGranteeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' dsXML is sent as a single string argument under the same compressed, wrapped-literal binding
    ''' as the other save operations.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveGrantee", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveGrantee(ByVal dsXML As String) As String
        ' The string is passed through untouched; any parsing of it happens on the service side.
        Dim results() As Object = Me.Invoke("SaveGrantee", New Object() {dsXML})
        Return CType(results(0),String)
    End Function

    Public Function BeginSaveGrantee(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveGrantee", New Object() {dsXML}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Rethrows any failure of the Begin call, then returns the service's string reply.
    ''' </summary>
    Public Function EndSaveGrantee(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub SaveGranteeAsync(ByVal dsXML As String)
        Me.SaveGranteeAsync(dsXML, Nothing)
    End Sub

    ''' <summary>
    ''' Lazily binds OnSaveGranteeOperationCompleted once, then starts the save; its result arrives
    ''' through SaveGranteeCompleted.
    ''' </summary>
    Public Overloads Sub SaveGranteeAsync(ByVal dsXML As String, ByVal userState As Object)
        If (Me.SaveGranteeOperationCompleted Is Nothing) Then
            Me.SaveGranteeOperationCompleted = AddressOf Me.OnSaveGranteeOperationCompleted
        End If
        Me.InvokeAsync("SaveGrantee", New Object() {dsXML}, Me.SaveGranteeOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Rewraps the result for SaveGranteeCompleted handlers with this proxy as the sender.
    ''' </summary>
    Private Sub OnSaveGranteeOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveGranteeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveGranteeCompleted(Me, New SaveGranteeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The sql argument is a plain string that the proxy forwards unchanged as the only request
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetExceptionLogs", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtension()>  _
    Public Function GetExceptionLogs(ByVal sql As String) As String
        ' Blocks until the service answers; the log data comes back as one string rather than as
        ' typed rows.
        Dim results() As Object = Me.Invoke("GetExceptionLogs", New Object() {sql})
        Return CType(results(0),String)
    End Function

    Public Function BeginGetExceptionLogs(ByVal sql As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetExceptionLogs", New Object() {sql}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Companion to BeginGetExceptionLogs; returns the string reply or rethrows the call's failure.
    ''' </summary>
    Public Function EndGetExceptionLogs(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub GetExceptionLogsAsync(ByVal sql As String)
        Me.GetExceptionLogsAsync(sql, Nothing)
    End Sub

    ''' <summary>
    ''' Log results reach the caller only through GetExceptionLogsCompleted.
    ''' </summary>
    Public Overloads Sub GetExceptionLogsAsync(ByVal sql As String, ByVal userState As Object)
        If (Me.GetExceptionLogsOperationCompleted Is Nothing) Then
            Me.GetExceptionLogsOperationCompleted = AddressOf Me.OnGetExceptionLogsOperationCompleted
        End If
        Me.InvokeAsync("GetExceptionLogs", New Object() {sql}, Me.GetExceptionLogsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Passes Results, Error, Cancelled and UserState through unchanged to
    ''' GetExceptionLogsCompleted handlers.
    ''' </summary>
    Private Sub OnGetExceptionLogsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetExceptionLogsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetExceptionLogsCompleted(Me, New GetExceptionLogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' sOlderThanDate is typed String, so no date parsing or range check happens in this proxy; the
    ''' text is sent as given.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/ClearExceptionLogs", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClearExceptionLogs(ByVal sOlderThanDate As String) As String
        ' The one-element array becomes the sOlderThanDate element of the request; the reply is a
        ' string.
        Dim results() As Object = Me.Invoke("ClearExceptionLogs", New Object() {sOlderThanDate})
        Return CType(results(0),String)
    End Function

    Public Function BeginClearExceptionLogs(ByVal sOlderThanDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ClearExceptionLogs", New Object() {sOlderThanDate}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must be paired with the IAsyncResult from BeginClearExceptionLogs.
    ''' </summary>
    Public Function EndClearExceptionLogs(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ClearExceptionLogsAsync(ByVal sOlderThanDate As String)
        Me.ClearExceptionLogsAsync(sOlderThanDate, Nothing)
    End Sub

    ''' <summary>
    ''' The clear runs in the background and its outcome is reported only through
    ''' ClearExceptionLogsCompleted.
    ''' </summary>
    Public Overloads Sub ClearExceptionLogsAsync(ByVal sOlderThanDate As String, ByVal userState As Object)
        If (Me.ClearExceptionLogsOperationCompleted Is Nothing) Then
            Me.ClearExceptionLogsOperationCompleted = AddressOf Me.OnClearExceptionLogsOperationCompleted
        End If
        Me.InvokeAsync("ClearExceptionLogs", New Object() {sOlderThanDate}, Me.ClearExceptionLogsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' With no handler attached, any error from the clear is discarded here.
    ''' </summary>
    Private Sub OnClearExceptionLogsOperationCompleted(ByVal arg As Object)
        If (Not (Me.ClearExceptionLogsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ClearExceptionLogsCompleted(Me, New ClearExceptionLogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' No arguments; the clinics come back as one string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAllGranteeClinics", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtension()>  _
    Public Function GetAllGranteeClinics() As String
        ' Zero-length argument array, so the request wrapper element is empty.
        Dim results() As Object = Me.Invoke("GetAllGranteeClinics", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Begin form of GetAllGranteeClinics; its result is read with EndGetAllGranteeClinics.
    ''' </summary>
    Public Function BeginGetAllGranteeClinics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAllGranteeClinics", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetAllGranteeClinics(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub GetAllGranteeClinicsAsync()
        Me.GetAllGranteeClinicsAsync(Nothing)
    End Sub

    ''' <summary>
    ''' Lazy binding of the completion delegate, then a non-blocking request for every grantee
    ''' clinic.
    ''' </summary>
    Public Overloads Sub GetAllGranteeClinicsAsync(ByVal userState As Object)
        If (Me.GetAllGranteeClinicsOperationCompleted Is Nothing) Then
            Me.GetAllGranteeClinicsOperationCompleted = AddressOf Me.OnGetAllGranteeClinicsOperationCompleted
        End If
        Me.InvokeAsync("GetAllGranteeClinics", New Object(-1) {}, Me.GetAllGranteeClinicsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises GetAllGranteeClinicsCompleted with the untyped results array wrapped in the
    ''' operation's argument type.
    ''' </summary>
    Private Sub OnGetAllGranteeClinicsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAllGranteeClinicsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAllGranteeClinicsCompleted(Me, New GetAllGranteeClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Both identifiers are strings; neither is checked for Nothing or empty text before sending.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteGranteeClinics", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String) As String
        ' Argument order matters: Invoke pairs array elements with parameters by position, so
        ' swapping them would send the grantee value as the agency element and the reverse.
        Dim results() As Object = Me.Invoke("DeleteGranteeClinics", New Object() {sGranteeID, sAgencyID})
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Same two-argument array as the blocking form, in the same order.
    ''' </summary>
    Public Function BeginDeleteGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteGranteeClinics", New Object() {sGranteeID, sAgencyID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the service's string reply, or rethrows the failure of the started call.
    ''' </summary>
    Public Function EndDeleteGranteeClinics(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub DeleteGranteeClinicsAsync(ByVal sGranteeID As String, ByVal sAgencyID As String)
        Me.DeleteGranteeClinicsAsync(sGranteeID, sAgencyID, Nothing)
    End Sub

    ''' <summary>
    ''' Starts the delete and reports it through DeleteGranteeClinicsCompleted; userState is the key
    ''' for CancelAsync.
    ''' </summary>
    Public Overloads Sub DeleteGranteeClinicsAsync(ByVal sGranteeID As String, ByVal sAgencyID As String, ByVal userState As Object)
        If (Me.DeleteGranteeClinicsOperationCompleted Is Nothing) Then
            Me.DeleteGranteeClinicsOperationCompleted = AddressOf Me.OnDeleteGranteeClinicsOperationCompleted
        End If
        Me.InvokeAsync("DeleteGranteeClinics", New Object() {sGranteeID, sAgencyID}, Me.DeleteGranteeClinicsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises DeleteGranteeClinicsCompleted only if a handler is attached.
    ''' </summary>
    Private Sub OnDeleteGranteeClinicsOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteGranteeClinicsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteGranteeClinicsCompleted(Me, New DeleteGranteeClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' This operation's return type is Object, unlike the string-returning operations, so callers
    ''' get whatever value the deserializer produced and must test its type themselves.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/AddGranteeClinics", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String) As Object
        ' results(0) is returned without conversion; it can be Nothing when the reply carries no
        ' value.
        Dim results() As Object = Me.Invoke("AddGranteeClinics", New Object() {sGranteeID, sAgencyID})
        Return results(0)
    End Function

    ''' <summary>
    ''' Sends the grantee and agency strings in the same positional order as AddGranteeClinics.
    ''' </summary>
    Public Function BeginAddGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddGranteeClinics", New Object() {sGranteeID, sAgencyID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' The CType to Object converts nothing; the value is returned exactly as EndInvoke produced
    ''' it.
    ''' </summary>
    Public Function EndAddGranteeClinics(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState to the three-argument overload.
    ''' </summary>
    Public Overloads Sub AddGranteeClinicsAsync(ByVal sGranteeID As String, ByVal sAgencyID As String)
        Me.AddGranteeClinicsAsync(sGranteeID, sAgencyID, Nothing)
    End Sub

    ''' <summary>
    ''' The add result, an untyped value, reaches the caller only through
    ''' AddGranteeClinicsCompleted.
    ''' </summary>
    Public Overloads Sub AddGranteeClinicsAsync(ByVal sGranteeID As String, ByVal sAgencyID As String, ByVal userState As Object)
        If (Me.AddGranteeClinicsOperationCompleted Is Nothing) Then
            Me.AddGranteeClinicsOperationCompleted = AddressOf Me.OnAddGranteeClinicsOperationCompleted
        End If
        Me.InvokeAsync("AddGranteeClinics", New Object() {sGranteeID, sAgencyID}, Me.AddGranteeClinicsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Wraps the untyped result for AddGranteeClinicsCompleted handlers.
    ''' </summary>
    Private Sub OnAddGranteeClinicsOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddGranteeClinicsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddGranteeClinicsCompleted(Me, New AddGranteeClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The only operation here with an Integer result; the log entry itself goes as one string
    ''' argument.
    ''' </summary>
    <CompressionSoapExtension(), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveExceptionLog", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveExceptionLog(ByVal sExLog As String) As Integer
        ' CType unboxes element 0 to Integer; if that element were Nothing, VB's conversion yields
        ' 0 rather than throwing, so a zero here cannot be told apart from a missing value.
        Dim results() As Object = Me.Invoke("SaveExceptionLog", New Object() {sExLog})
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Begin form of SaveExceptionLog; the Integer is read later through EndSaveExceptionLog.
    ''' </summary>
    Public Function BeginSaveExceptionLog(ByVal sExLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveExceptionLog", New Object() {sExLog}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Applies the same Integer conversion as the blocking form after EndInvoke rethrows any
    ''' failure.
    ''' </summary>
    Public Function EndSaveExceptionLog(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Forwards with a Nothing userState.
    ''' </summary>
    Public Overloads Sub SaveExceptionLogAsync(ByVal sExLog As String)
        Me.SaveExceptionLogAsync(sExLog, Nothing)
    End Sub

    ''' <summary>
    ''' Sends the log entry without blocking, so a caller logging from an error path is not held up
    ''' waiting for the reply.
    ''' </summary>
    Public Overloads Sub SaveExceptionLogAsync(ByVal sExLog As String, ByVal userState As Object)
        If (Me.SaveExceptionLogOperationCompleted Is Nothing) Then
            Me.SaveExceptionLogOperationCompleted = AddressOf Me.OnSaveExceptionLogOperationCompleted
        End If
        Me.InvokeAsync("SaveExceptionLog", New Object() {sExLog}, Me.SaveExceptionLogOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises SaveExceptionLogCompleted only when a handler is attached; otherwise the Integer
    ''' result and any error are dropped.
    ''' </summary>
    Private Sub OnSaveExceptionLogOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveExceptionLogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveExceptionLogCompleted(Me, New SaveExceptionLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class

End Namespace
