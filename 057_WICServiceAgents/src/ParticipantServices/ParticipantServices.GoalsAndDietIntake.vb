' Exposes remote participant operations (goals, topic lists, diet intake, state profile,
' applicants, duplicate search) as client methods on a SOAP HTTP proxy class. An operation appears
' as a blocking call, as a Begin/End pair, and as an event-based Async call whose outcome returns
' through an On...OperationCompleted handler that raises a Completed event. All three forms pass
' the operation name and a positional argument array to the base class. The base class finds the
' SoapDocumentMethod metadata by that name, sends the request and yields an object array whose
' slot 0 is cast to String. The Async forms cache one completion delegate per operation, and an
' End method needs the IAsyncResult from its matching Begin.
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
        ''' Completion handler for the DeletePeerCounselorReferral async call, shaped like
        ''' OnDeleteGoalOperationCompleted below. It builds event args and raises
        ''' DeletePeerCounselorReferralCompleted only when a subscriber is attached.
        ''' </summary>
        Private Sub OnDeletePeerCounselorReferralOperationCompleted(ByVal arg As Object)
            ' In VB, Is binds tighter than Not, so this reads as Not (event Is Nothing). It is
            ' true exactly when at least one handler is attached.
            If (Not (Me.DeletePeerCounselorReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the whole object array the base class produced for the call. The args
                ' class receives it unchanged, together with the error, the cancel flag and the
                ' caller's state.
                RaiseEvent DeletePeerCounselorReferralCompleted(Me, New DeletePeerCounselorReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and both namespaces must match the service's exactly. With Wrapped
        ''' literal style, the request is one element named after the operation, and each parameter
        ''' name becomes a child element name. Renaming a parameter here changes the XML the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteGoal", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteGoal(ByVal goal As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so the string must stay
            ' equal to the method name if either is renamed. The array is matched to the
            ' parameters by position, so its order must follow the signature.
            Dim results() As Object = Me.Invoke("DeleteGoal", New Object() {goal})
            ' Slot 0 holds the return value. Any out or ByRef values would follow from slot 1, and
            ' this operation has none. A SOAP fault comes back from Invoke as an exception, not as
            ' a value here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This is the Begin/End pattern. The callback runs on a thread-pool thread, not the
        ''' caller's context, and none of the Completed events is raised on this path.
        ''' </summary>
        Public Function BeginDeleteGoal(ByVal goal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns as soon as the request is started. asyncState travels on the returned
            ' IAsyncResult as AsyncState for the callback to read. It is not the userState key
            ' that CancelAsync takes, because this path does not go through InvokeAsync.
            Return Me.BeginInvoke("DeleteGoal", New Object() {goal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by the matching Begin call. EndInvoke rethrows any fault
        ''' or transport error from the call here.
        ''' </summary>
        Public Function EndDeleteGoal(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call has not finished yet, EndInvoke blocks the calling thread until it does,
            ' so calling End straight after Begin behaves like the blocking DeleteGoal.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType turns a Nothing in slot 0 into a Nothing string, so callers of the blocking
            ' and End forms should be ready for Nothing as well as text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as the state. Such a call cannot be singled out later by
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub DeleteGoalAsync(ByVal goal As String)
            Me.DeleteGoalAsync(goal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once with no value. The outcome reaches subscribers of DeleteGoalCompleted
        ''' after OnDeleteGoalOperationCompleted runs.
        ''' </summary>
        Public Overloads Sub DeleteGoalAsync(ByVal goal As String, ByVal userState As Object)
            ' The delegate is created once and then kept, so repeat async calls do not allocate a
            ' new one. It always points at the matching On...OperationCompleted handler.
            If (Me.DeleteGoalOperationCompleted Is Nothing) Then
                Me.DeleteGoalOperationCompleted = AddressOf Me.OnDeleteGoalOperationCompleted
            End If
            ' userState is the key the base class tracks this call by, and the key CancelAsync
            ' takes. Starting a second call while one with the same non-Nothing state is still
            ' pending is rejected by the framework.
            Me.InvokeAsync("DeleteGoal", New Object() {goal}, Me.DeleteGoalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts this callback on the synchronization context captured when
        ''' InvokeAsync ran. In a UI app that is normally the thread that started the call, so
        ''' handlers can touch controls directly.
        ''' </summary>
        Private Sub OnDeleteGoalOperationCompleted(ByVal arg As Object)
            ' DeleteGoalCompletedEvent is the event's backing delegate. When no handler is
            ' attached, no args object is built and the outcome is dropped, including any error.
            If (Not (Me.DeleteGoalCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' call reaches subscribers as a set Error, not as a thrown exception.
                RaiseEvent DeleteGoalCompleted(Me, New DeleteGoalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveGoal mirrors DeleteGoal: it uses the same namespaces and sends one string as a child
        ''' element named goal. Only the SOAP action and the operation name differ, and they must
        ''' change together with the Invoke name strings below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGoal", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveGoal(ByVal goal As String) As String
            ' The goal string is sent as element text, so any markup inside it is escaped by the
            ' serializer rather than sent as nested XML.
            Dim results() As Object = Me.Invoke("SaveGoal", New Object() {goal})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin/End pair works the same way as for DeleteGoal. Only the method name and the
        ''' SOAP action differ.
        ''' </summary>
        Public Function BeginSaveGoal(ByVal goal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveGoal", New Object() {goal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSaveGoal. Like EndDeleteGoal, it blocks
        ''' until completion and surfaces failures as exceptions.
        ''' </summary>
        Public Function EndSaveGoal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveGoalAsync(ByVal goal As String)
            Me.SaveGoalAsync(goal, Nothing)
        End Sub
        
        ''' <summary>
        ''' SaveGoal keeps its own delegate field and its own event, separate from DeleteGoal's, so
        ''' a DeleteGoalCompleted subscriber never sees SaveGoal results.
        ''' </summary>
        Public Overloads Sub SaveGoalAsync(ByVal goal As String, ByVal userState As Object)
            If (Me.SaveGoalOperationCompleted Is Nothing) Then
                Me.SaveGoalOperationCompleted = AddressOf Me.OnSaveGoalOperationCompleted
            End If
            ' This one-element array matches the ones in the blocking SaveGoal and in
            ' BeginSaveGoal. All three must change together if the signature does.
            Me.InvokeAsync("SaveGoal", New Object() {goal}, Me.SaveGoalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async SaveGoal finishes and forwards the base class's four values into
        ''' SaveGoalCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveGoalOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveGoalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGoalCompleted(Me, New SaveGoalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With no parameters, the wrapped request is an empty GetEducationTopics element in the
        ''' request namespace. The reply string is read from slot 0 as usual.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEducationTopics() As String
            ' New Object(-1) {} is an array with upper bound -1, meaning zero elements. That
            ' matches an operation that takes no parameters. Passing Nothing instead of an empty
            ' array is not the same.
            Dim results() As Object = Me.Invoke("GetEducationTopics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no operation parameters, the Begin form takes only the callback and the state. It
        ''' still passes an empty array, not Nothing.
        ''' </summary>
        Public Function BeginGetEducationTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEducationTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            ' The result is whatever string the service put in its return element. Nothing here
            ' parses or checks it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub GetEducationTopicsAsync()
            Me.GetEducationTopicsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetEducationTopicsAsync(ByVal userState As Object)
            ' The delegate field for this operation is filled on the first async call and reused
            ' after that. No code here resets it.
            If (Me.GetEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetEducationTopicsOperationCompleted = AddressOf Me.OnGetEducationTopicsOperationCompleted
            End If
            ' This is the same empty array again. The Async, Begin and blocking forms must agree
            ' that this operation takes no arguments.
            Me.InvokeAsync("GetEducationTopics", New Object(-1) {}, Me.GetEducationTopicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEducationTopicsOperationCompleted(ByVal arg As Object)
            ' When no GetEducationTopicsCompleted handler is attached, the fetched string is
            ' discarded.
            If (Not (Me.GetEducationTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEducationTopicsCompleted(Me, New GetEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetEducationTopics: no parameters and a single string result, under its
        ''' own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetBFContactTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetBFContactTopics() As String
            ' The name string here and the last segment of the SOAP action both read
            ' GetBFContactTopics, matching the method name.
            Dim results() As Object = Me.Invoke("GetBFContactTopics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBFContactTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBFContactTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetBFContactTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBFContactTopicsAsync()
            Me.GetBFContactTopicsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBFContactTopicsAsync(ByVal userState As Object)
            If (Me.GetBFContactTopicsOperationCompleted Is Nothing) Then
                Me.GetBFContactTopicsOperationCompleted = AddressOf Me.OnGetBFContactTopicsOperationCompleted
            End If
            ' Like the other parameterless Async forms, this passes an empty array and the cached
            ' completion delegate, so userState is the only per-call value.
            Me.InvokeAsync("GetBFContactTopics", New Object(-1) {}, Me.GetBFContactTopicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFContactTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBFContactTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any error set on invokeArgs is handed on inside the args object, so subscribers
                ' must check Error rather than expect an exception.
                RaiseEvent GetBFContactTopicsCompleted(Me, New GetBFContactTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two code strings and an Integer age. Because age is a value type it is always
        ''' present in the request, and a caller that leaves it at its default sends 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDietIntakeAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer) As String
            ' The order wicStatusCode, ageMethodCode, age must match the signature. Swapping the
            ' two strings would still serialize but would send each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument order, followed by callback and state, must match the blocking form. For
        ''' example, an age of 24 lands in slot 2 of the array in all three forms.
        ''' </summary>
        Public Function BeginGetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age}, callback, asyncState)
        End Function
        
        Public Function EndGetDietIntakeAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns slot 0 only. None of the three inputs are echoed back.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDietIntakeAgeCategoryAsync(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer)
            ' Forwards the three values in the same order, with Nothing as the state.
            Me.GetDietIntakeAgeCategoryAsync(wicStatusCode, ageMethodCode, age, Nothing)
        End Sub
        
        Public Overloads Sub GetDietIntakeAgeCategoryAsync(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer, ByVal userState As Object)
            If (Me.GetDietIntakeAgeCategoryOperationCompleted Is Nothing) Then
                Me.GetDietIntakeAgeCategoryOperationCompleted = AddressOf Me.OnGetDietIntakeAgeCategoryOperationCompleted
            End If
            ' Here the Integer age is boxed into the Object array, exactly as in the blocking and
            ' Begin forms.
            Me.InvokeAsync("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age}, Me.GetDietIntakeAgeCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDietIntakeAgeCategoryOperationCompleted(ByVal arg As Object)
            ' Raises GetDietIntakeAgeCategoryCompleted only when a handler is attached.
            If (Not (Me.GetDietIntakeAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDietIntakeAgeCategoryCompleted(Me, New GetDietIntakeAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name StateWICID becomes the child element name exactly, capitals included.
        ''' XML names are case-sensitive, so renaming it to stateWicId would change the element the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInitialContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetInitialContacts(ByVal StateWICID As String) As String
            ' One string goes in slot 0 of the argument array, and the reply string comes back in
            ' slot 0 of results.
            Dim results() As Object = Me.Invoke("GetInitialContacts", New Object() {StateWICID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetInitialContacts(ByVal StateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitialContacts", New Object() {StateWICID}, callback, asyncState)
        End Function
        
        Public Function EndGetInitialContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInitialContactsAsync(ByVal StateWICID As String)
            ' Forwards StateWICID with Nothing as the state.
            Me.GetInitialContactsAsync(StateWICID, Nothing)
        End Sub
        
        Public Overloads Sub GetInitialContactsAsync(ByVal StateWICID As String, ByVal userState As Object)
            If (Me.GetInitialContactsOperationCompleted Is Nothing) Then
                Me.GetInitialContactsOperationCompleted = AddressOf Me.OnGetInitialContactsOperationCompleted
            End If
            ' This is the same cached-delegate pattern, and the StateWICID array must match the
            ' blocking and Begin forms.
            Me.InvokeAsync("GetInitialContacts", New Object() {StateWICID}, Me.GetInitialContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInitialContactsOperationCompleted(ByVal arg As Object)
            ' Raises GetInitialContactsCompleted only when subscribed. A failure arrives as Error
            ' in the args.
            If (Not (Me.GetInitialContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitialContactsCompleted(Me, New GetInitialContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The argument is named as XML but typed String, so the serializer sends it as escaped
        ''' element text. A value such as &lt;contact/&gt; goes out as &amp;lt;contact/&amp;gt;, and
        ''' the service reads back the original string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDietIntake", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveDietIntake(ByVal dietIntakeContactXML As String) As String
            Dim results() As Object = Me.Invoke("SaveDietIntake", New Object() {dietIntakeContactXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveDietIntake(ByVal dietIntakeContactXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same single string as SaveDietIntake, followed by callback and state.
            Return Me.BeginInvoke("SaveDietIntake", New Object() {dietIntakeContactXML}, callback, asyncState)
        End Function
        
        Public Function EndSaveDietIntake(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDietIntakeAsync(ByVal dietIntakeContactXML As String)
            ' Forwards the XML text with Nothing as the state.
            Me.SaveDietIntakeAsync(dietIntakeContactXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveDietIntakeAsync(ByVal dietIntakeContactXML As String, ByVal userState As Object)
            If (Me.SaveDietIntakeOperationCompleted Is Nothing) Then
                Me.SaveDietIntakeOperationCompleted = AddressOf Me.OnSaveDietIntakeOperationCompleted
            End If
            ' Results from overlapping SaveDietIntake calls reach the same SaveDietIntakeCompleted
            ' handlers. The UserState in the args is what tells them apart.
            Me.InvokeAsync("SaveDietIntake", New Object() {dietIntakeContactXML}, Me.SaveDietIntakeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDietIntakeOperationCompleted(ByVal arg As Object)
            ' Raises SaveDietIntakeCompleted only when subscribed. Otherwise the reply, including
            ' any Error, is dropped.
            If (Not (Me.SaveDietIntakeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDietIntakeCompleted(Me, New SaveDietIntakeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless like the topic lists. The profile comes back as a single string in slot 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStateProfile", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetStateProfile() As String
            Dim results() As Object = Me.Invoke("GetStateProfile", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStateProfile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStateProfile", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStateProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form reads slot 0 of the completed call's results, just like the blocking
            ' GetStateProfile.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStateProfileAsync()
            ' Forwards with Nothing as the state.
            Me.GetStateProfileAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetStateProfileAsync(ByVal userState As Object)
            If (Me.GetStateProfileOperationCompleted Is Nothing) Then
                Me.GetStateProfileOperationCompleted = AddressOf Me.OnGetStateProfileOperationCompleted
            End If
            ' Sends an empty argument array through the cached GetStateProfile delegate.
            Me.InvokeAsync("GetStateProfile", New Object(-1) {}, Me.GetStateProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStateProfileOperationCompleted(ByVal arg As Object)
            ' Raises GetStateProfileCompleted only when a handler is attached.
            If (Not (Me.GetStateProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateProfileCompleted(Me, New GetStateProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date is a value type, so a caller passing Nothing for one of the three dates sends
        ''' DateTime.MinValue (1 January of year 1) rather than leaving the element out. The service
        ''' then sees that date instead of no date. Priority behaves the same way: a default sends
        ''' 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveApplicant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveApplicant(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer) As String
            ' There are seven values, and the order member, household, bfAmount, three dates,
            ' Priority must track the signature. bfAmount is text, not a number, so no numeric
            ' check happens here.
            Dim results() As Object = Me.Invoke("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same seven values in the same order, followed by callback and
        ''' state.
        ''' </summary>
        Public Function BeginSaveApplicant(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority}, callback, asyncState)
        End Function
        
        Public Function EndSaveApplicant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Yields only the reply string from slot 0. None of the seven inputs come back.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveApplicantAsync(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer)
            ' This forwards with Nothing as the state, so the call cannot be cancelled
            ' individually.
            Me.SaveApplicantAsync(member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority, Nothing)
        End Sub
        
        ''' <summary>
        ''' This eight-parameter overload does the work, and userState comes last, after Priority.
        ''' </summary>
        Public Overloads Sub SaveApplicantAsync(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer, ByVal userState As Object)
            If (Me.SaveApplicantOperationCompleted Is Nothing) Then
                Me.SaveApplicantOperationCompleted = AddressOf Me.OnSaveApplicantOperationCompleted
            End If
            ' The async form sends the same array as the blocking form. Keep the three copies of
            ' this list in step when the signature changes.
            Me.InvokeAsync("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority}, Me.SaveApplicantOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveApplicantOperationCompleted(ByVal arg As Object)
            ' Raises SaveApplicantCompleted only when subscribed.
            If (Not (Me.SaveApplicantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveApplicantCompleted(Me, New SaveApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter has the same name as SaveDietIntake's, so the child element is also
        ''' dietIntakeContactXML. Only the SOAP action and the operation name tell the two requests
        ''' apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDietIntakeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDietIntakeContact(ByVal dietIntakeContactXML As String) As String
            ' The XML text goes out escaped as element text, as in SaveDietIntake.
            Dim results() As Object = Me.Invoke("GetDietIntakeContact", New Object() {dietIntakeContactXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDietIntakeContact(ByVal dietIntakeContactXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDietIntakeContact", New Object() {dietIntakeContactXML}, callback, asyncState)
        End Function
        
        Public Function EndGetDietIntakeContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDietIntakeContactAsync(ByVal dietIntakeContactXML As String)
            ' Forwards the XML text with Nothing as the state.
            Me.GetDietIntakeContactAsync(dietIntakeContactXML, Nothing)
        End Sub
        
        Public Overloads Sub GetDietIntakeContactAsync(ByVal dietIntakeContactXML As String, ByVal userState As Object)
            If (Me.GetDietIntakeContactOperationCompleted Is Nothing) Then
                Me.GetDietIntakeContactOperationCompleted = AddressOf Me.OnGetDietIntakeContactOperationCompleted
            End If
            ' The one-element array matches the blocking and Begin forms.
            Me.InvokeAsync("GetDietIntakeContact", New Object() {dietIntakeContactXML}, Me.GetDietIntakeContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDietIntakeContactOperationCompleted(ByVal arg As Object)
            ' Raises GetDietIntakeContactCompleted only when subscribed. Otherwise the result is
            ' discarded.
            If (Not (Me.GetDietIntakeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDietIntakeContactCompleted(Me, New GetDietIntakeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dateOfBirth is a String here, unlike the Date values that SaveApplicant sends. Its text
        ''' goes to the service exactly as the caller formats it, and no date parsing or checking
        ''' happens on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchForDuplicates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SearchForDuplicates(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String) As String
            ' The order is last name, first name, date of birth. All three are strings, so a
            ' swapped pair still compiles and serializes without error.
            Dim results() As Object = Me.Invoke("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSearchForDuplicates(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The order is last name, first name, date of birth, as in the blocking call, followed
            ' by callback and state.
            Return Me.BeginInvoke("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth}, callback, asyncState)
        End Function
        
        Public Function EndSearchForDuplicates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string from slot 0. Nothing here interprets it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SearchForDuplicatesAsync(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String)
            ' Forwards the three strings in order, with Nothing as the state.
            Me.SearchForDuplicatesAsync(lastname, firstname, dateOfBirth, Nothing)
        End Sub
        
        Public Overloads Sub SearchForDuplicatesAsync(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String, ByVal userState As Object)
            ' The delegate is created on first use like the others and reused afterwards.
            If (Me.SearchForDuplicatesOperationCompleted Is Nothing) Then
                Me.SearchForDuplicatesOperationCompleted = AddressOf Me.OnSearchForDuplicatesOperationCompleted
            End If
            ' This follows the same pattern as the other async calls. The completion is posted
            ' back through the delegate stored in SearchForDuplicatesOperationCompleted.
            Me.InvokeAsync("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth}, Me.SearchForDuplicatesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
