' Client-side SOAP calls for participant searches, appointment detail, on-site list handling,
' transfer history, group-class crediting and participant transfer, each offered in several
' shapes. The blocking method carries the SOAP mapping and sends its arguments through the base
' class's Invoke. The Begin/End pair uses the IAsyncResult pattern, and a Begin call needs the
' matching End call on the same instance to yield its result or error. The Async overloads make
' event-based calls: completion flows through a lazily cached delegate into a private handler that
' raises the typed Completed event. Every reply is a string taken from slot 0 of the response
' array, except that XferParticipant returns nothing and CreditGroupClass also writes back its
' ByRef list.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an event-based SearchOnSite call finishes; InvokeAsync hands it an
        ''' InvokeCompletedEventArgs as a plain Object, and it repackages the result, error, cancel
        ''' flag and caller's userState into the typed SearchOnSiteCompletedEventArgs.
        ''' </summary>
        Private Sub OnSearchOnSiteOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing delegate, so the cast and allocation are skipped
            ' when nobody is subscribed; in that case the outcome, including any Error, is
            ' reported nowhere.
            If (Not (Me.SearchOnSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel beside Results, so a subscriber should check them
                ' before using the result.
                RaiseEvent SearchOnSiteCompleted(Me, New SearchOnSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchDailyAppointments", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' Invoke finds the client method by this name, serializes the array positionally
            ' against its parameter list under the wrapped document/literal mapping above, sends
            ' the request and blocks until the reply arrives; a SOAP fault surfaces here as an
            ' exception. The order must match the signature exactly: swapping apptDate and
            ' panNumber in the array would send each value under the other's element.
            Dim results() As Object = Me.Invoke("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' Slot 0 of the reply holds the return value; any structure inside the string is left
            ' to the caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. This method has no SOAP attribute of its
            ' own, and the name string ties it to SearchDailyAppointments, so renaming that method
            ' without updating the string breaks this path too. callback runs on completion, and
            ' asyncState comes back through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchDailyAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from it. It needs the IAsyncResult returned by BeginSearchDailyAppointments on
            ' this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same slot-0 unpacking as the blocking form, so both paths return the same
            ' value for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchDailyAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Supplies Nothing as userState, so handlers cannot use state to tell several
            ' outstanding calls made through this overload apart.
            Me.SearchDailyAppointmentsAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchDailyAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' Builds the completion delegate once per proxy instance and reuses it for every later
            ' call of this operation.
            If (Me.SearchDailyAppointmentsOperationCompleted Is Nothing) Then
                Me.SearchDailyAppointmentsOperationCompleted = AddressOf Me.OnSearchDailyAppointmentsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the Completed event is
            ' raised on that context (for example the UI thread of a forms application) rather
            ' than on a worker thread. A non-null userState must not be shared by two calls that
            ' are still outstanding, because the base class keys pending calls by it.
            Me.InvokeAsync("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchDailyAppointmentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for SearchDailyAppointmentsAsync; it is reached only through the
        ''' delegate cached in SearchDailyAppointmentsOperationCompleted.
        ''' </summary>
        Private Sub OnSearchDailyAppointmentsOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is dropped without being converted.
            If (Not (Me.SearchDailyAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Turns the untyped InvokeCompletedEventArgs into the operation-specific type, so
                ' subscribers of this event get a typed result instead of the raw object array.
                RaiseEvent SearchDailyAppointmentsCompleted(Me, New SearchDailyAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchStatewide", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' Follows the same positional rule as SearchDailyAppointments, but with twelve values.
            ' There is no clinicId or apptDate, so agencyId is followed directly by stateWicId.
            Dim results() As Object = Me.Invoke("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' CType throws InvalidCastException only if the deserialized value is not a String; a
            ' Nothing value passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must mirror the one in SearchStatewide, because both are serialized
            ' against that method's signature.
            Return Me.BeginInvoke("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchStatewide(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks the caller while the request is in flight, and an error from the call is only
            ' raised when this is invoked.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchStatewideAsync(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Convenience overload that forwards to the userState version with Nothing.
            Me.SearchStatewideAsync(agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchStatewideAsync(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' The delegate is created on first use only; later calls find it already set.
            If (Me.SearchStatewideOperationCompleted Is Nothing) Then
                Me.SearchStatewideOperationCompleted = AddressOf Me.OnSearchStatewideOperationCompleted
            End If
            ' Every call of this operation shares the cached delegate, so the userState, not the
            ' delegate, distinguishes one completion from another.
            Me.InvokeAsync("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchStatewideOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchStatewideOperationCompleted(ByVal arg As Object)
            ' The typed args are built only when the event has at least one subscriber.
            If (Not (Me.SearchStatewideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchStatewideCompleted(Me, New SearchStatewideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAppointmentDetail", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAppointmentDetail(ByVal ParticipantListItemXml As String) As String
            ' A single argument still goes in an Object array, because Invoke serializes by
            ' position against GetAppointmentDetail's parameter list.
            Dim results() As Object = Me.Invoke("GetAppointmentDetail", New Object() {ParticipantListItemXml})
            ' The reply string is returned unchanged from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAppointmentDetail(ByVal ParticipantListItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetAppointmentDetail; its one-element array must stay in step with the
            ' blocking method's signature.
            Return Me.BeginInvoke("GetAppointmentDetail", New Object() {ParticipantListItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAppointmentDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the reply. Passing an IAsyncResult that came from a different
            ' Begin method would pair the wrong operation's reply with this conversion.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAppointmentDetailAsync(ByVal ParticipantListItemXml As String)
            ' Defaults userState to Nothing before delegating to the full overload.
            Me.GetAppointmentDetailAsync(ParticipantListItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAppointmentDetailAsync(ByVal ParticipantListItemXml As String, ByVal userState As Object)
            ' Lazily creates the cached callback the first time an asynchronous
            ' GetAppointmentDetail is made on this instance.
            If (Me.GetAppointmentDetailOperationCompleted Is Nothing) Then
                Me.GetAppointmentDetailOperationCompleted = AddressOf Me.OnGetAppointmentDetailOperationCompleted
            End If
            ' Returns at once; the result arrives later through
            ' OnGetAppointmentDetailOperationCompleted and the GetAppointmentDetailCompleted
            ' event.
            Me.InvokeAsync("GetAppointmentDetail", New Object() {ParticipantListItemXml}, Me.GetAppointmentDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentDetailOperationCompleted(ByVal arg As Object)
            ' Skips all work when GetAppointmentDetailCompleted has no subscribers.
            If (Not (Me.GetAppointmentDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentDetailCompleted(Me, New GetAppointmentDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ToggleOnSite", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ToggleOnSite(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String) As String
            ' stateWicId, OnPremisesDate and householdId go out in that order as raw strings; the
            ' client does no parsing or validation of OnPremisesDate, so its format is up to the
            ' caller.
            Dim results() As Object = Me.Invoke("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId})
            ' Slot 0 carries the service's string reply to the toggle request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginToggleOnSite(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order here must match ToggleOnSite's three parameters, since serialization
            ' follows that method's signature.
            Return Me.BeginInvoke("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndToggleOnSite(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the toggle request, so callers of the Begin form must
            ' still call this method to learn whether it succeeded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ToggleOnSiteAsync(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String)
            ' Forwards with Nothing as userState.
            Me.ToggleOnSiteAsync(stateWicId, OnPremisesDate, householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ToggleOnSiteAsync(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String, ByVal userState As Object)
            ' Creates the completion delegate once and keeps it in ToggleOnSiteOperationCompleted
            ' for reuse.
            If (Me.ToggleOnSiteOperationCompleted Is Nothing) Then
                Me.ToggleOnSiteOperationCompleted = AddressOf Me.OnToggleOnSiteOperationCompleted
            End If
            ' The toggle request runs in the background; ToggleOnSiteCompleted reports its outcome
            ' on the captured context.
            Me.InvokeAsync("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId}, Me.ToggleOnSiteOperationCompleted, userState)
        End Sub
        
        Private Sub OnToggleOnSiteOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply, and any error, are discarded.
            If (Not (Me.ToggleOnSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ToggleOnSiteCompleted(Me, New ToggleOnSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOnsiteList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOnsiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean) As String
            ' showAllMembers is boxed as a Boolean and serialized as an XML boolean, unlike the
            ' string-typed arguments elsewhere. clinicId comes before agencyId here, the reverse
            ' of SearchDailyAppointments, so the two signatures should not be assumed to share an
            ' order.
            Dim results() As Object = Me.Invoke("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers})
            ' The list comes back as one string in slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnsiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The boxed Boolean in this array must stay in the third position to line up with
            ' GetOnsiteList's showAllMembers parameter.
            Return Me.BeginInvoke("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnsiteList(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin form and rethrows any error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnsiteListAsync(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean)
            ' Uses Nothing for userState.
            Me.GetOnsiteListAsync(clinicId, agencyId, showAllMembers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnsiteListAsync(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean, ByVal userState As Object)
            ' First asynchronous call creates the callback delegate; later calls reuse it.
            If (Me.GetOnsiteListOperationCompleted Is Nothing) Then
                Me.GetOnsiteListOperationCompleted = AddressOf Me.OnGetOnsiteListOperationCompleted
            End If
            ' The clinicId, agencyId, showAllMembers order matches the blocking method and must
            ' keep doing so.
            Me.InvokeAsync("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers}, Me.GetOnsiteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnsiteListOperationCompleted(ByVal arg As Object)
            ' Raises GetOnsiteListCompleted only when a handler is attached.
            If (Not (Me.GetOnsiteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOnsiteListCompleted(Me, New GetOnsiteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetXferHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXferHistory(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String) As String
            ' fromDate and toDate go out as raw strings; the client does not check that they parse
            ' as dates or that fromDate comes before toDate.
            Dim results() As Object = Me.Invoke("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate})
            ' The history comes back as a single string in slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetXferHistory(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same six-value positional array as GetXferHistory.
            Return Me.BeginInvoke("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetXferHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the history request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetXferHistoryAsync(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String)
            ' Forwards with Nothing as userState.
            Me.GetXferHistoryAsync(stateWicId, lastName, firstName, middleInitial, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetXferHistoryAsync(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for history requests.
            If (Me.GetXferHistoryOperationCompleted Is Nothing) Then
                Me.GetXferHistoryOperationCompleted = AddressOf Me.OnGetXferHistoryOperationCompleted
            End If
            ' The reply reaches GetXferHistoryCompleted through OnGetXferHistoryOperationCompleted
            ' on the captured synchronization context.
            Me.InvokeAsync("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate}, Me.GetXferHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXferHistoryOperationCompleted(ByVal arg As Object)
            ' Does nothing if GetXferHistoryCompleted has no handlers.
            If (Not (Me.GetXferHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXferHistoryCompleted(Me, New GetXferHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreditGroupClass", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreditGroupClass(ByRef onsiteListItems As String, ByVal selectedTopics() As Integer) As String
            ' onsiteListItems is sent in the request and, being ByRef, also comes back in the
            ' reply, so the reply array has two slots: index 0 for the return value and index 1
            ' for the updated list. selectedTopics is sent as given, including Nothing or an empty
            ' array.
            Dim results() As Object = Me.Invoke("CreditGroupClass", New Object() {onsiteListItems, selectedTopics})
            ' Overwrites the caller's variable with the server's copy. If Invoke throws, this line
            ' is never reached and the caller keeps the original value. For example, a caller
            ' holding list A ends up with whatever string the service returned, not A with local
            ' edits.
            onsiteListItems = CType(results(1),String)
            ' Only after the write-back is the return value taken from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreditGroupClass(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' onsiteListItems is ByVal in the Begin form because the updated copy can only be
            ' collected in EndCreditGroupClass.
            Return Me.BeginInvoke("CreditGroupClass", New Object() {onsiteListItems, selectedTopics}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreditGroupClass(ByVal asyncResult As System.IAsyncResult, ByRef onsiteListItems As String) As String
            ' EndInvoke yields the same two-slot array as the blocking call, or rethrows the
            ' call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Writes slot 1 into the caller's ByRef argument, matching the blocking form's
            ' write-back.
            onsiteListItems = CType(results(1),String)
            ' Slot 0 is the return value, separate from the updated list in slot 1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreditGroupClassAsync(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer)
            ' Forwards with Nothing as userState.
            Me.CreditGroupClassAsync(onsiteListItems, selectedTopics, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreditGroupClassAsync(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer, ByVal userState As Object)
            ' Creates the completion delegate on first use and caches it in
            ' CreditGroupClassOperationCompleted.
            If (Me.CreditGroupClassOperationCompleted Is Nothing) Then
                Me.CreditGroupClassOperationCompleted = AddressOf Me.OnCreditGroupClassOperationCompleted
            End If
            ' In the event-based form no variable is written back; the updated list stays in the
            ' Results array passed to the completion handler.
            Me.InvokeAsync("CreditGroupClass", New Object() {onsiteListItems, selectedTopics}, Me.CreditGroupClassOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreditGroupClassOperationCompleted(ByVal arg As Object)
            ' Skips the conversion when CreditGroupClassCompleted has no subscribers.
            If (Not (Me.CreditGroupClassCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still contains both slots, so the typed args can expose the return value
                ' and the updated list together.
                RaiseEvent CreditGroupClassCompleted(Me, New CreditGroupClassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ClearOnSiteList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String) As String
            ' agencyId comes before clinicId here, the reverse of GetOnsiteList's order.
            Dim results() As Object = Me.Invoke("ClearOnSiteList", New Object() {agencyId, clinicId})
            ' The service's string reply is returned from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two-value array mirrors ClearOnSiteList's parameters in the same order.
            Return Me.BeginInvoke("ClearOnSiteList", New Object() {agencyId, clinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndClearOnSiteList(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the clear request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClearOnSiteListAsync(ByVal agencyId As String, ByVal clinicId As String)
            ' Forwards with Nothing as userState.
            Me.ClearOnSiteListAsync(agencyId, clinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClearOnSiteListAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for clear requests.
            If (Me.ClearOnSiteListOperationCompleted Is Nothing) Then
                Me.ClearOnSiteListOperationCompleted = AddressOf Me.OnClearOnSiteListOperationCompleted
            End If
            ' Returns at once; ClearOnSiteListCompleted reports the outcome later.
            Me.InvokeAsync("ClearOnSiteList", New Object() {agencyId, clinicId}, Me.ClearOnSiteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearOnSiteListOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ClearOnSiteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearOnSiteListCompleted(Me, New ClearOnSiteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/XferParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub XferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)
            ' XferParticipant returns no value, so the reply array is ignored. Success is
            ' signalled only by Invoke returning without an exception.
            Me.Invoke("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId})
        End Sub
        
        '''<remarks/>
        Public Function BeginXferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the transfer; the array must follow stateWicId, toAgencyId, toClinicId as in
            ' the blocking method.
            Return Me.BeginInvoke("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndXferParticipant(ByVal asyncResult As System.IAsyncResult)
            ' Must still be called even though there is no result, because this is where a failed
            ' transfer is rethrown.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub XferParticipantAsync(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)
            ' Forwards with Nothing as userState.
            Me.XferParticipantAsync(stateWicId, toAgencyId, toClinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub XferParticipantAsync(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for later transfer calls.
            If (Me.XferParticipantOperationCompleted Is Nothing) Then
                Me.XferParticipantOperationCompleted = AddressOf Me.OnXferParticipantOperationCompleted
            End If
            ' InvokeAsync hands the cached delegate an InvokeCompletedEventArgs; with no return
            ' value, its Error and Cancelled are the only outcome of the transfer.
            Me.InvokeAsync("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId}, Me.XferParticipantOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
