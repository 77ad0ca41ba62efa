' Client-side SOAP calls for the waiting-list and household operations of a remote participant
' service, each offered four ways: a blocking call through Invoke, a Begin/End pair for the
' IAsyncResult pattern, two ...Async subs for the event-based pattern, and a private completion
' handler that turns the framework's untyped InvokeCompletedEventArgs into the operation's own
' event args. Every operation here returns one String, taken from element 0 of the result array.
' Each ...Async sub builds its completion delegate the first time it runs, stores it in a
' per-operation field, and reuses it on later calls. The name string given to Invoke, BeginInvoke
' and InvokeAsync must match the SOAP-attributed method's name or MessageName. The argument array
' must follow that method's parameter order, because the framework serializes arguments by
' position.
Option Strict Off

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Receives the completion of a SearchForDuplicates call started through InvokeAsync and
        ''' passes it on as the SearchForDuplicatesCompleted event.
        ''' </summary>
        Private Sub OnSearchForDuplicatesOperationCompleted(ByVal arg As Object)
            ' SearchForDuplicatesCompletedEvent is the hidden backing delegate VB creates for the
            ' event; testing it for Nothing skips building event args when no handler is attached,
            ' so the result is simply dropped.
            If (Not (Me.SearchForDuplicatesCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                ' what the framework delivers; any other argument type would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so a failed
                ' or cancelled call still raises the event and handlers must check Error and
                ' Cancelled before using the result.
                RaiseEvent SearchForDuplicatesCompleted(Me, New SearchForDuplicatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/VerifyWaitingListCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function VerifyWaitingListCriteria(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String) As String
            ' Invoke blocks until the response arrives; the four values become child elements of
            ' the wrapped request element in exactly this order, and a SOAP fault from the service
            ' surfaces here as a SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID})
            ' Element 0 holds the single wrapped return value; CType of Nothing to String yields
            ' Nothing, so callers must allow for a Nothing result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVerifyWaitingListCriteria(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking; the returned IAsyncResult must later go to
            ' EndVerifyWaitingListCriteria, and asyncState comes back to the callback as its
            ' AsyncState.
            Return Me.BeginInvoke("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVerifyWaitingListCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the exchange is still running and rethrows any exception raised
            ' during it, so errors from the Begin call appear here rather than in
            ' BeginVerifyWaitingListCriteria.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyWaitingListCriteriaAsync(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String)
            ' Passing Nothing as userState means this particular call cannot later be singled out
            ' with CancelAsync.
            Me.VerifyWaitingListCriteriaAsync(wicStatus, dateOfBirth, hasVOCDocument, StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyWaitingListCriteriaAsync(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and cached in this field;
            ' every later call on the same proxy passes that same delegate.
            If (Me.VerifyWaitingListCriteriaOperationCompleted Is Nothing) Then
                Me.VerifyWaitingListCriteriaOperationCompleted = AddressOf Me.OnVerifyWaitingListCriteriaOperationCompleted
            End If
            ' InvokeAsync returns at once; when the exchange ends, the cached delegate runs
            ' through the synchronization context captured at this call, so in a UI application
            ' the completion event fires on the calling thread. userState is the key that
            ' CancelAsync uses to find this pending call.
            Me.InvokeAsync("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID}, Me.VerifyWaitingListCriteriaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion data into VerifyWaitingListCriteriaCompletedEventArgs;
        ''' with no subscriber the outcome, including any error, is silently discarded.
        ''' </summary>
        Private Sub OnVerifyWaitingListCriteriaOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyWaitingListCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyWaitingListCriteriaCompleted(Me, New VerifyWaitingListCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOldHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetOldHouseholdId(ByVal HouseholdChangeId As String) As String
            ' One string argument in, one string out; the request element is named after the
            ' method because no RequestElementName is set.
            Dim results() As Object = Me.Invoke("GetOldHouseholdId", New Object() {HouseholdChangeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOldHouseholdId(ByVal HouseholdChangeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the exchange and returns immediately; no result is available
            ' until EndGetOldHouseholdId is called with this IAsyncResult.
            Return Me.BeginInvoke("GetOldHouseholdId", New Object() {HouseholdChangeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOldHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling this with an IAsyncResult from a different Begin method would read another
            ' operation's results, so each End must be paired with its own Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOldHouseholdIdAsync(ByVal HouseholdChangeId As String)
            ' Delegates to the userState overload so the delegate caching and the InvokeAsync call
            ' live in one place.
            Me.GetOldHouseholdIdAsync(HouseholdChangeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOldHouseholdIdAsync(ByVal HouseholdChangeId As String, ByVal userState As Object)
            ' Only the first GetOldHouseholdIdAsync call on this instance assigns the field;
            ' afterwards the same delegate is reused.
            If (Me.GetOldHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetOldHouseholdIdOperationCompleted = AddressOf Me.OnGetOldHouseholdIdOperationCompleted
            End If
            ' The single-element array carries HouseholdChangeId in the same position the
            ' synchronous GetOldHouseholdId uses.
            Me.InvokeAsync("GetOldHouseholdId", New Object() {HouseholdChangeId}, Me.GetOldHouseholdIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOldHouseholdIdCompleted only when a handler is attached; the event args wrap
        ''' the raw Results array together with the error, cancellation flag and userState.
        ''' </summary>
        Private Sub OnGetOldHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOldHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOldHouseholdIdCompleted(Me, New GetOldHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetHousehold(ByVal householdId As String) As String
            ' The attributes on GetHousehold are listed in the reverse order of those on
            ' VerifyWaitingListCriteria; attribute order does not change how the call is made.
            Dim results() As Object = Me.Invoke("GetHousehold", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHousehold(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous start sends the same one-element argument array as GetHousehold, so
            ' both paths produce identical requests.
            Return Me.BeginInvoke("GetHousehold", New Object() {householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHousehold(ByVal asyncResult As System.IAsyncResult) As String
            ' Like every End method here, this returns element 0 cast to String and rethrows any
            ' failure from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAsync(ByVal householdId As String)
            ' Convenience overload with no user state; completions from several such calls cannot
            ' be told apart by userState.
            Me.GetHouseholdAsync(householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAsync(ByVal householdId As String, ByVal userState As Object)
            ' Lazily builds the completion delegate for GetHousehold; it is cached per proxy
            ' instance, not shared across proxies.
            If (Me.GetHouseholdOperationCompleted Is Nothing) Then
                Me.GetHouseholdOperationCompleted = AddressOf Me.OnGetHouseholdOperationCompleted
            End If
            ' Starts the call without blocking; the result arrives only through the
            ' GetHouseholdCompleted event.
            Me.InvokeAsync("GetHousehold", New Object() {householdId}, Me.GetHouseholdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to GetHouseholdCompleted; if no handler exists, nothing
        ''' is raised and the result is dropped.
        ''' </summary>
        Private Sub OnGetHouseholdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdCompleted(Me, New GetHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWaitingListItems() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which is a zero-length
            ' array, so the wrapped request element carries no child elements.
            Dim results() As Object = Me.Invoke("GetWaitingListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWaitingListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is sent on the asynchronous path, matching the
            ' parameterless synchronous signature.
            Return Me.BeginInvoke("GetWaitingListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWaitingListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads the one String the service returned for the listing, or rethrows the failure
            ' that ended the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWaitingListItemsAsync()
            ' Passes Nothing as user state, which leaves this call unreachable by CancelAsync.
            Me.GetWaitingListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWaitingListItemsAsync(ByVal userState As Object)
            ' Caches the completion delegate for this operation on first use so repeated listings
            ' reuse one delegate.
            If (Me.GetWaitingListItemsOperationCompleted Is Nothing) Then
                Me.GetWaitingListItemsOperationCompleted = AddressOf Me.OnGetWaitingListItemsOperationCompleted
            End If
            ' Even with no parameters an empty array is required, because InvokeAsync serializes
            ' whatever array it receives as the request parameters.
            Me.InvokeAsync("GetWaitingListItems", New Object(-1) {}, Me.GetWaitingListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only when GetWaitingListItemsCompleted has subscribers are the framework results wrapped
        ''' into GetWaitingListItemsCompletedEventArgs and raised.
        ''' </summary>
        Private Sub OnGetWaitingListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWaitingListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWaitingListItemsCompleted(Me, New GetWaitingListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveWaitingList(ByVal waitingListXML As String) As String
            ' The whole waiting list travels as one string parameter, so any XML markup inside
            ' waitingListXML is escaped as text within the request element rather than embedded as
            ' XML nodes.
            Dim results() As Object = Me.Invoke("SaveWaitingList", New Object() {waitingListXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveWaitingList(ByVal waitingListXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of the single-string SaveWaitingList; it uses the plain operation
            ' name, not the suffixed MessageName of the other overloads.
            Return Me.BeginInvoke("SaveWaitingList", New Object() {waitingListXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's String reply to the XML save, or rethrows the error that ended
            ' the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingListAsync(ByVal waitingListXML As String)
            ' Forwards to the userState overload with Nothing, keeping the delegate setup in one
            ' method.
            Me.SaveWaitingListAsync(waitingListXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingListAsync(ByVal waitingListXML As String, ByVal userState As Object)
            ' This field serves only the single-string save; the letter and reason overloads each
            ' have their own delegate field and event.
            If (Me.SaveWaitingListOperationCompleted Is Nothing) Then
                Me.SaveWaitingListOperationCompleted = AddressOf Me.OnSaveWaitingListOperationCompleted
            End If
            ' Completion arrives as SaveWaitingListCompleted, which is separate from the events of
            ' the other two SaveWaitingList overloads.
            Me.InvokeAsync("SaveWaitingList", New Object() {waitingListXML}, Me.SaveWaitingListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveWaitingListCompleted for the XML-string save only.
        ''' </summary>
        Private Sub OnSaveWaitingListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingListCompleted(Me, New SaveWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingListWithLetter", RequestElementName:="SaveWaitingListWithLetter", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseElementName:="SaveWaitingListWithLetterResponse", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.WebMethodAttribute(MessageName:="SaveWaitingList1")>  _
        Public Function SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveWaitingListWithLetterResult")> String
            ' Three public overloads share the .NET name SaveWaitingList, so Invoke must be given
            ' the MessageName SaveWaitingList1 to find this one. Its request and response elements
            ' are renamed to SaveWaitingListWithLetter and SaveWaitingListWithLetterResponse, and
            ' the reply is read from SaveWaitingListWithLetterResult, so these names must stay in
            ' step with the service.
            Dim results() As Object = Me.Invoke("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveWaitingList1(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin, End and Async methods carry the numeric suffix in their own names because
            ' they are not overloads; the five values go in the order stateWicId, addedDate,
            ' hasLettersSent, hasCallPlaced, isActivationNoticeQueued.
            Return Me.BeginInvoke("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveWaitingList1(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginSaveWaitingList1 and returns the reply read from the
            ' SaveWaitingListWithLetterResult element.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingList1Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean)
            ' No-state entry point for the letter variant; it forwards all five flags unchanged.
            Me.SaveWaitingList1Async(stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingList1Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean, ByVal userState As Object)
            ' A separate delegate field keeps letter-save completions apart from plain
            ' SaveWaitingList completions.
            If (Me.SaveWaitingList1OperationCompleted Is Nothing) Then
                Me.SaveWaitingList1OperationCompleted = AddressOf Me.OnSaveWaitingList1OperationCompleted
            End If
            ' The argument order here must match both the synchronous overload and
            ' BeginSaveWaitingList1, because all three hit the same SOAP operation.
            Me.InvokeAsync("SaveWaitingList1", New Object() {stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued}, Me.SaveWaitingList1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion of the letter variant is reported through SaveWaitingList1Completed, not
        ''' SaveWaitingListCompleted.
        ''' </summary>
        Private Sub OnSaveWaitingList1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingList1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingList1Completed(Me, New SaveWaitingList1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="SaveWaitingList2"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveWaitingListWithReason", RequestElementName:="SaveWaitingListWithReason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseElementName:="SaveWaitingListWithReasonResponse", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String) As <System.Xml.Serialization.XmlElementAttribute("SaveWaitingListWithReasonResult")> String
            ' MessageName SaveWaitingList2 routes this overload to the SaveWaitingListWithReason
            ' request element. Overload resolution picks the variant by argument list: a call with
            ' (String, Date, String) binds here, five arguments bind to the letter variant, and a
            ' single String binds to the XML variant.
            Dim results() As Object = Me.Invoke("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveWaitingList2(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the reason variant asynchronously; reasonRemoved is the third and last
            ' element of the argument array.
            Return Me.BeginInvoke("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveWaitingList2(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply read from the SaveWaitingListWithReasonResult element, or rethrows
            ' the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingList2Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String)
            ' Forwards to the userState overload with Nothing as user state.
            Me.SaveWaitingList2Async(stateWicId, addedDate, reasonRemoved, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingList2Async(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String, ByVal userState As Object)
            ' Each save variant caches its own completion delegate; this one serves only the
            ' reason variant.
            If (Me.SaveWaitingList2OperationCompleted Is Nothing) Then
                Me.SaveWaitingList2OperationCompleted = AddressOf Me.OnSaveWaitingList2OperationCompleted
            End If
            ' The operation name SaveWaitingList2 must match the MessageName above, or the
            ' framework cannot find the method's SOAP metadata.
            Me.InvokeAsync("SaveWaitingList2", New Object() {stateWicId, addedDate, reasonRemoved}, Me.SaveWaitingList2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveWaitingList2Completed when the reason-variant call ends, provided a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnSaveWaitingList2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingList2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingList2Completed(Me, New SaveWaitingList2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteWaitingList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean) As String
            ' Sends the same stateWicId and addedDate pair, in the same leading positions, that
            ' the letter and reason save variants send, followed by isActivationNoticeQueued.
            Dim results() As Object = Me.Invoke("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous delete; nothing is known about the outcome until EndDeleteWaitingList
            ' is called.
            Return Me.BeginInvoke("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the delete, including a SOAP fault, is rethrown here rather than at
            ' BeginDeleteWaitingList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteWaitingListAsync(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean)
            ' Forwards with Nothing as userState, so concurrent deletes cannot be cancelled
            ' individually.
            Me.DeleteWaitingListAsync(stateWicId, addedDate, isActivationNoticeQueued, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteWaitingListAsync(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean, ByVal userState As Object)
            ' The delete completion delegate is built once and then reused for every later delete
            ' on this proxy.
            If (Me.DeleteWaitingListOperationCompleted Is Nothing) Then
                Me.DeleteWaitingListOperationCompleted = AddressOf Me.OnDeleteWaitingListOperationCompleted
            End If
            ' The three values follow the synchronous DeleteWaitingList order exactly.
            Me.InvokeAsync("DeleteWaitingList", New Object() {stateWicId, addedDate, isActivationNoticeQueued}, Me.DeleteWaitingListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the delete completion into DeleteWaitingListCompleted, carrying any error and the
        ''' cancellation flag to the handler.
        ''' </summary>
        Private Sub OnDeleteWaitingListOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteWaitingListCompleted(Me, New DeleteWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingListActivationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWaitingListActivationListItems(ByVal stateWicId As String) As String
            ' Returns the activation-list items as one String, which the caller must interpret.
            Dim results() As Object = Me.Invoke("GetWaitingListActivationListItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWaitingListActivationListItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form taking the same single stateWicId argument.
            Return Me.BeginInvoke("GetWaitingListActivationListItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWaitingListActivationListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads element 0 of the finished call's results as the activation-list String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWaitingListActivationListItemsAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetWaitingListActivationListItemsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWaitingListActivationListItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Caches the completion delegate for the activation-list query on first use.
            If (Me.GetWaitingListActivationListItemsOperationCompleted Is Nothing) Then
                Me.GetWaitingListActivationListItemsOperationCompleted = AddressOf Me.OnGetWaitingListActivationListItemsOperationCompleted
            End If
            ' The query result is delivered only through
            ' GetWaitingListActivationListItemsCompleted.
            Me.InvokeAsync("GetWaitingListActivationListItems", New Object() {stateWicId}, Me.GetWaitingListActivationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised for activation-list completions when a handler exists; otherwise the result is
        ''' discarded.
        ''' </summary>
        Private Sub OnGetWaitingListActivationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWaitingListActivationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWaitingListActivationListItemsCompleted(Me, New GetWaitingListActivationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLowestUnservedPriority", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetLowestUnservedPriority(ByVal benefitsEligibleDate As Date) As String
            ' Takes a Date and still returns a String, so the priority comes back as text for the
            ' caller to parse; benefitsEligibleDate is serialized by XmlSerializer as an
            ' xs:dateTime value.
            Dim results() As Object = Me.Invoke("GetLowestUnservedPriority", New Object() {benefitsEligibleDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLowestUnservedPriority(ByVal benefitsEligibleDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the priority lookup without blocking; pair the returned IAsyncResult with
            ' EndGetLowestUnservedPriority.
            Return Me.BeginInvoke("GetLowestUnservedPriority", New Object() {benefitsEligibleDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLowestUnservedPriority(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the lookup, otherwise returns element 0 as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLowestUnservedPriorityAsync(ByVal benefitsEligibleDate As Date)
            ' Forwards with Nothing as user state, so this lookup cannot be cancelled
            ' individually.
            Me.GetLowestUnservedPriorityAsync(benefitsEligibleDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLowestUnservedPriorityAsync(ByVal benefitsEligibleDate As Date, ByVal userState As Object)
            ' The delegate is assigned only when the field is still Nothing, so the first call on
            ' each proxy instance sets it up.
            If (Me.GetLowestUnservedPriorityOperationCompleted Is Nothing) Then
                Me.GetLowestUnservedPriorityOperationCompleted = AddressOf Me.OnGetLowestUnservedPriorityOperationCompleted
            End If
            ' Completion runs the cached delegate on the synchronization context captured here;
            ' userState lets CancelAsync target this lookup.
            Me.InvokeAsync("GetLowestUnservedPriority", New Object() {benefitsEligibleDate}, Me.GetLowestUnservedPriorityOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
