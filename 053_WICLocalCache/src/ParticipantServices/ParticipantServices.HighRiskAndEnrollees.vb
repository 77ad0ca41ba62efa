' Calls a set of remote SOAP operations that each return a single string: high-risk participant
' lists and summaries, referrals, referring agencies, insurances, enrollees, income eligibility
' amounts, risk-factor saving, waiting priorities and household member lists. Each operation can
' be called three ways. A blocking method passes its arguments as a positional object array to the
' base protocol's Invoke. A Begin/End pair is built on BeginInvoke and EndInvoke. Two event-based
' Async overloads go through InvokeAsync to a private completion handler, which wraps the base
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an ineligible-members InvokeAsync call finishes. The base protocol hands its
        ''' completion callbacks an InvokeCompletedEventArgs, which is why arg is cast to that type.
        ''' If nothing is attached to GetIneligibleMembersCompleted, the outcome, including any
        ''' Error, is dropped without notice.
        ''' </summary>
        Private Sub OnGetIneligibleMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIneligibleMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args. A
                ' subscriber can then read the server's reply, see a fault or transport error, or
                ' match the event to the userState it supplied when starting the call.
                RaiseEvent GetIneligibleMembersCompleted(Me, New GetIneligibleMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHighRiskPartcipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskPartcipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly, spelling included. The array must list the arguments
            ' in parameter order. For example, swapping SelectedMonth and SelectedYear would still
            ' compile, because both are Integer, but would send the year in the month element.
            Dim results() As Object = Me.Invoke("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy})
            ' With a wrapped response the return value is the first and only element of results. A
            ' SOAP fault from the server comes out of Invoke as a SoapException rather than as a
            ' returned string, and a Nothing result stays Nothing after CType.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighRiskPartcipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. Because it passes the same name string,
            ' the SOAP action, namespaces and CompressionSoapExtensionAttribute declared on
            ' GetHighRiskPartcipants also govern this call, even though this method has no
            ' attributes of its own.
            Return Me.BeginInvoke("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighRiskPartcipants(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by BeginGetHighRiskPartcipants completes,
            ' and it rethrows any fault or transport error at that point. The IAsyncResult must be
            ' the one returned by that Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskPartcipantsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            ' This overload takes no caller state, so the GetHighRiskPartcipantsCompleted args
            ' report a UserState of Nothing.
            Me.GetHighRiskPartcipantsAsync(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskPartcipantsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            ' The callback delegate is built on first use and kept in a field, so later calls
            ' reuse it instead of allocating a new one. The base class runs it on the
            ' synchronization context captured when InvokeAsync was called, for example the UI
            ' thread of a forms application.
            If (Me.GetHighRiskPartcipantsOperationCompleted Is Nothing) Then
                Me.GetHighRiskPartcipantsOperationCompleted = AddressOf Me.OnGetHighRiskPartcipantsOperationCompleted
            End If
            ' A non-Nothing userState must differ from that of every call still outstanding on
            ' this instance, because the base protocol keys its pending asynchronous calls by that
            ' object. The same object is what CancelAsync takes to cancel this request.
            Me.InvokeAsync("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetHighRiskPartcipantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The event fires on success, error and cancellation alike. Subscribers should check Error
        ''' and Cancelled before trusting the returned string.
        ''' </summary>
        Private Sub OnGetHighRiskPartcipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskPartcipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskPartcipantsCompleted(Me, New GetHighRiskPartcipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHighRiskPartcipantsSummary", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskPartcipantsSummary(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' Only the operation name differs from GetHighRiskPartcipants. The five arguments,
            ' their order and the string return type are the same, so the two requests cannot be
            ' told apart by their parameters.
            Dim results() As Object = Me.Invoke("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighRiskPartcipantsSummary(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState given here comes back as IAsyncResult.AsyncState. Unlike the
            ' event-based overloads, the callback is not marshalled to a captured synchronization
            ' context.
            Return Me.BeginInvoke("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighRiskPartcipantsSummary(ByVal asyncResult As System.IAsyncResult) As String
            ' Each Begin call needs a matching End call. Only End reads the response and rethrows
            ' a failure, so skipping it leaves errors unobserved.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskPartcipantsSummaryAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            ' Forwards to the six-argument overload with Nothing as state, so each operation has
            ' only one path that creates the callback.
            Me.GetHighRiskPartcipantsSummaryAsync(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskPartcipantsSummaryAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            ' The check and the assignment are not synchronized. If two threads start the first
            ' call together, each may build a delegate, and either one is used because both point
            ' to the same handler.
            If (Me.GetHighRiskPartcipantsSummaryOperationCompleted Is Nothing) Then
                Me.GetHighRiskPartcipantsSummaryOperationCompleted = AddressOf Me.OnGetHighRiskPartcipantsSummaryOperationCompleted
            End If
            ' userState is forwarded unchanged into
            ' GetHighRiskPartcipantsSummaryCompletedEventArgs. A caller that requests several
            ' summaries at once, for example one per month, can pass the month as state to tell
            ' which one finished.
            Me.InvokeAsync("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetHighRiskPartcipantsSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised once for each InvokeAsync call of the summary operation, whether that call
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetHighRiskPartcipantsSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskPartcipantsSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskPartcipantsSummaryCompleted(Me, New GetHighRiskPartcipantsSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWicReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWicReferrals(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The range goes out as two Date elements, start first. This code does not check that
            ' startDate precedes endDate, so an inverted range reaches the server unchanged.
            ' clinicIds is sent as one string without any splitting or validation here.
            Dim results() As Object = Me.Invoke("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWicReferrals(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four positional arguments as the synchronous call. If the array's
            ' count or order drifted from the parameter list, serializing the request would fail
            ' or mislabel the values.
            Return Me.BeginInvoke("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWicReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the referrals string, after rethrowing any error captured while the
            ' asynchronous request ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWicReferralsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date)
            ' This overload takes no state, so the GetWicReferralsCompleted args carry a UserState
            ' of Nothing.
            Me.GetWicReferralsAsync(agencyId, clinicIds, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWicReferralsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The delegate is bound to this instance's handler, so the Completed event is raised
            ' from the same client object that started the call.
            If (Me.GetWicReferralsOperationCompleted Is Nothing) Then
                Me.GetWicReferralsOperationCompleted = AddressOf Me.OnGetWicReferralsOperationCompleted
            End If
            ' Returns immediately. The server's reply, or its fault, arrives only through
            ' GetWicReferralsCompleted, never as a return value from this method.
            Me.InvokeAsync("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate}, Me.GetWicReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by GetWicReferralsAsync. When no handler is attached, a
        ''' failed referrals request goes unreported.
        ''' </summary>
        Private Sub OnGetWicReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWicReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWicReferralsCompleted(Me, New GetWicReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferringAgencies", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReferringAgencies(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Takes the same agency, clinic and date-range arguments as GetWicReferrals, in the
            ' same order. Only the operation name sends it to a different server operation.
            Dim results() As Object = Me.Invoke("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReferringAgencies(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are passed through to BeginInvoke, and the request
            ' arguments match the synchronous call element for element.
            Return Me.BeginInvoke("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReferringAgencies(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetReferringAgencies. The reply is
            ' cast to String in the same way as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReferringAgenciesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date)
            ' Convenience overload that passes Nothing as state to the five-argument overload.
            Me.GetReferringAgenciesAsync(agencyId, clinicIds, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReferringAgenciesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The handler delegate is created once per client instance and reused for every later
            ' GetReferringAgenciesAsync call.
            If (Me.GetReferringAgenciesOperationCompleted Is Nothing) Then
                Me.GetReferringAgenciesOperationCompleted = AddressOf Me.OnGetReferringAgenciesOperationCompleted
            End If
            ' A non-Nothing userState here must not match the state of another pending call on
            ' this instance, including calls to other operations, because all of them share the
            ' base protocol's pending-call table.
            Me.InvokeAsync("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate}, Me.GetReferringAgenciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base completion args into GetReferringAgenciesCompletedEventArgs and raises
        ''' the event only if something is subscribed.
        ''' </summary>
        Private Sub OnGetReferringAgenciesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReferringAgenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReferringAgenciesCompleted(Me, New GetReferringAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantInsurances", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String) As String
            ' countys is a third free-form string, sent after agencyId and clinicIds. Like
            ' clinicIds it is sent unchanged, so its list format is left to the caller and the
            ' server.
            Dim results() As Object = Me.Invoke("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments in the same order as GetParticipantInsurances, with the
            ' callback and state added for the Begin/End pattern.
            Return Me.BeginInvoke("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipantInsurances(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the insurance request, rethrowing any SOAP fault as an exception instead
            ' of returning a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantInsurancesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String)
            ' No state is supplied, so a caller cannot tell overlapping insurance requests apart
            ' in the event.
            Me.GetParticipantInsurancesAsync(agencyId, clinicIds, countys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantInsurancesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String, ByVal userState As Object)
            ' Built lazily like the other callbacks. The field stays set for the life of the
            ' client object.
            If (Me.GetParticipantInsurancesOperationCompleted Is Nothing) Then
                Me.GetParticipantInsurancesOperationCompleted = AddressOf Me.OnGetParticipantInsurancesOperationCompleted
            End If
            ' Returns at once. The result comes through GetParticipantInsurancesCompleted on the
            ' captured context.
            Me.InvokeAsync("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys}, Me.GetParticipantInsurancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If there are no subscribers when the call finishes, the insurance result is discarded.
        ''' </summary>
        Private Sub OnGetParticipantInsurancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantInsurancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantInsurancesCompleted(Me, New GetParticipantInsurancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEnrollees", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEnrollees(ByVal state As String, ByVal countys As String) As String
            ' Unlike the agency-scoped calls, this one sends a state value and then countys, with
            ' no agency or clinic argument.
            Dim results() As Object = Me.Invoke("GetEnrollees", New Object() {state, countys})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEnrollees(ByVal state As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order, state first and then countys, must match the synchronous
            ' GetEnrollees signature.
            Return Me.BeginInvoke("GetEnrollees", New Object() {state, countys}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEnrollees(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads the enrollees reply. Any fault raised during the asynchronous request surfaces
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEnrolleesAsync(ByVal state As String, ByVal countys As String)
            ' Passes Nothing as userState to the three-argument overload.
            Me.GetEnrolleesAsync(state, countys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEnrolleesAsync(ByVal state As String, ByVal countys As String, ByVal userState As Object)
            ' The delegate is created on the first GetEnrolleesAsync call and reused afterwards.
            If (Me.GetEnrolleesOperationCompleted Is Nothing) Then
                Me.GetEnrolleesOperationCompleted = AddressOf Me.OnGetEnrolleesOperationCompleted
            End If
            ' The state and countys values are boxed into the argument array in signature order,
            ' and userState goes only to the completion event, never to the server.
            Me.InvokeAsync("GetEnrollees", New Object() {state, countys}, Me.GetEnrolleesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetEnrolleesCompleted with the reply, error, cancellation flag and caller state
        ''' from the base args.
        ''' </summary>
        Private Sub OnGetEnrolleesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEnrolleesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEnrolleesCompleted(Me, New GetEnrolleesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIncomeEligibilityAmounts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetIncomeEligibilityAmounts(ByVal fiscalyear As String) As String
            ' fiscalyear is sent as a String, not an Integer, so a caller holding a number such as
            ' 2010 must convert it first. No range check happens on the client side.
            Dim results() As Object = Me.Invoke("GetIncomeEligibilityAmounts", New Object() {fiscalyear})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIncomeEligibilityAmounts(ByVal fiscalyear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-element argument array, matching the one parameter of the blocking call.
            Return Me.BeginInvoke("GetIncomeEligibilityAmounts", New Object() {fiscalyear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIncomeEligibilityAmounts(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the eligibility amounts string once the asynchronous request has completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIncomeEligibilityAmountsAsync(ByVal fiscalyear As String)
            ' Forwards with Nothing as state.
            Me.GetIncomeEligibilityAmountsAsync(fiscalyear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIncomeEligibilityAmountsAsync(ByVal fiscalyear As String, ByVal userState As Object)
            ' Lazily creates and stores the completion delegate for the eligibility-amounts
            ' operation.
            If (Me.GetIncomeEligibilityAmountsOperationCompleted Is Nothing) Then
                Me.GetIncomeEligibilityAmountsOperationCompleted = AddressOf Me.OnGetIncomeEligibilityAmountsOperationCompleted
            End If
            ' The only request argument is fiscalyear; userState stays on the client and is
            ' returned in the event args.
            Me.InvokeAsync("GetIncomeEligibilityAmounts", New Object() {fiscalyear}, Me.GetIncomeEligibilityAmountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetIncomeEligibilityAmountsCompleted only if a handler is attached.
        ''' </summary>
        Private Sub OnGetIncomeEligibilityAmountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIncomeEligibilityAmountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIncomeEligibilityAmountsCompleted(Me, New GetIncomeEligibilityAmountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRiskFactors(ByVal Participant As String) As String
            ' The whole Participant value travels as one string element. Any structure inside it
            ' must be encoded by the caller before this call, and the reply is again a single
            ' string.
            Dim results() As Object = Me.Invoke("SaveRiskFactors", New Object() {Participant})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactors(ByVal Participant As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same single-argument request. The SOAP metadata comes from
            ' SaveRiskFactors through the name string.
            Return Me.BeginInvoke("SaveRiskFactors", New Object() {Participant}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any server fault from the asynchronous call. Otherwise it returns the reply
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorsAsync(ByVal Participant As String)
            ' Passes Nothing as userState.
            Me.SaveRiskFactorsAsync(Participant, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorsAsync(ByVal Participant As String, ByVal userState As Object)
            ' Creates the callback on first use, as the other Async overloads do.
            If (Me.SaveRiskFactorsOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorsOperationCompleted = AddressOf Me.OnSaveRiskFactorsOperationCompleted
            End If
            ' Because the outcome arrives later through SaveRiskFactorsCompleted, a caller that
            ' must know whether the request succeeded has to subscribe before calling.
            Me.InvokeAsync("SaveRiskFactors", New Object() {Participant}, Me.SaveRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised whether the request succeeded, failed or was cancelled, so Error must be checked
        ''' before the reply is used.
        ''' </summary>
        Private Sub OnSaveRiskFactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveRiskFactorsCompleted(Me, New SaveRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingPriorities", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWaitingPriorities() As String
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements. It matches an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetWaitingPriorities", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWaitingPriorities(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even with no request arguments, an empty array is passed to BeginInvoke, as in the
            ' synchronous call.
            Return Me.BeginInvoke("GetWaitingPriorities", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWaitingPriorities(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the waiting priorities string read from the completed asynchronous response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWaitingPrioritiesAsync()
            ' Forwards to the state-taking overload with Nothing.
            Me.GetWaitingPrioritiesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWaitingPrioritiesAsync(ByVal userState As Object)
            ' Lazily assigns the waiting-priorities callback and keeps it for reuse.
            If (Me.GetWaitingPrioritiesOperationCompleted Is Nothing) Then
                Me.GetWaitingPrioritiesOperationCompleted = AddressOf Me.OnGetWaitingPrioritiesOperationCompleted
            End If
            ' With no request arguments, userState is the only way to tell overlapping
            ' waiting-priority requests apart in GetWaitingPrioritiesCompleted.
            Me.InvokeAsync("GetWaitingPriorities", New Object(-1) {}, Me.GetWaitingPrioritiesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base args and raises GetWaitingPrioritiesCompleted only when it has
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetWaitingPrioritiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWaitingPrioritiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWaitingPrioritiesCompleted(Me, New GetWaitingPrioritiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMemberListItems(ByVal householdId As String) As String
            ' householdId is a String, so a numeric identifier must be formatted by the caller
            ' before it is sent.
            Dim results() As Object = Me.Invoke("GetMemberListItems", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberListItems(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the member-list request with the same single argument as the blocking call.
            Return Me.BeginInvoke("GetMemberListItems", New Object() {householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the member-list string, or rethrows the error captured during the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberListItemsAsync(ByVal householdId As String)
            ' Passes Nothing as userState to the two-argument overload.
            Me.GetMemberListItemsAsync(householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberListItemsAsync(ByVal householdId As String, ByVal userState As Object)
            ' The callback field is filled on first use and then reused for every member-list
            ' request on this instance.
            If (Me.GetMemberListItemsOperationCompleted Is Nothing) Then
                Me.GetMemberListItemsOperationCompleted = AddressOf Me.OnGetMemberListItemsOperationCompleted
            End If
            ' Completion goes to whatever delegate the field holds, which is set above to
            ' OnGetMemberListItemsOperationCompleted.
            Me.InvokeAsync("GetMemberListItems", New Object() {householdId}, Me.GetMemberListItemsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
