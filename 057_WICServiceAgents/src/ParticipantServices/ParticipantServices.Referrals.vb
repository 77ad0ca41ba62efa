' Exposes ParticipantServices SOAP operations as proxy methods on a SoapHttpClientProtocol
' subclass, and every operation shown returns the service's reply as a single string. Each
' operation name is passed as a string to Invoke, BeginInvoke or InvokeAsync, and the base class
' uses that string to find the synchronous method of the same name and read its SOAP attributes,
' so all call styles share one message shape. Callers choose between a blocking call, a Begin/End
' pair that must be matched on the same IAsyncResult, and an event style. In the event style, a
' per-operation delegate field, filled on first use, routes completion through a private handler
' that raises the operation's Completed event.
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
        ''' Maps GetAddressLabelsForMember to a document/literal SOAP call, where the first argument
        ''' becomes the SOAPAction header. Wrapped style places stateWicId inside a request element
        ''' named after the operation, in the given namespace. The base class finds these attributes
        ''' through the operation-name string, so this mapping and the compression extension also
        ''' govern the Begin and Async variants below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAddressLabelsForMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAddressLabelsForMember(ByVal stateWicId As String) As String
            ' Invoke serializes the argument array in the order of the method's parameters, sends
            ' it, and blocks until the response is read. A SOAP fault surfaces here as an
            ' exception, not as a return value.
            Dim results() As Object = Me.Invoke("GetAddressLabelsForMember", New Object() {stateWicId})
            ' The array Invoke returns holds the return value first, followed by any out
            ' parameters. If that value is Nothing, CType yields a Nothing string rather than
            ' throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback, when
        ''' supplied, runs after the response arrives, and asyncState comes back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetAddressLabelsForMember(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAddressLabelsForMember", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. It waits if the request is
        ''' still running, rethrows any failure from it, and then unwraps the string in the same way
        ''' as the blocking form.
        ''' </summary>
        Public Function EndGetAddressLabelsForMember(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event reports a Nothing UserState and
        ''' cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetAddressLabelsForMemberAsync(ByVal stateWicId As String)
            Me.GetAddressLabelsForMemberAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created only on the first event-style call and kept in its
        ''' field, so later calls reuse that one instance. InvokeAsync captures the caller's
        ''' synchronization context, and the handler below runs on it, for example a UI thread.
        ''' userState is echoed in the event args and identifies the call for CancelAsync. A
        ''' non-null userState that is reused while an earlier call with it is still pending is
        ''' rejected by the base class.
        ''' </summary>
        Public Overloads Sub GetAddressLabelsForMemberAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetAddressLabelsForMemberOperationCompleted Is Nothing) Then
                Me.GetAddressLabelsForMemberOperationCompleted = AddressOf Me.OnGetAddressLabelsForMemberOperationCompleted
            End If
            Me.InvokeAsync("GetAddressLabelsForMember", New Object() {stateWicId}, Me.GetAddressLabelsForMemberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Serves as the callback given to InvokeAsync. It tests the event's hidden backing field
        ''' first, so when no handler is attached, the result, the error and the cancellation flag
        ''' are all dropped silently.
        ''' </summary>
        Private Sub OnGetAddressLabelsForMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAddressLabelsForMemberCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, whose Results array
                ' has the same layout as the array Invoke returns.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState, in that order, into the
                ' operation's own event-args type; nothing is read or checked here.
                RaiseEvent GetAddressLabelsForMemberCompleted(Me, New GetAddressLabelsForMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends five string filters in the wrapped request. The element names come from the
        ''' parameter names, so renaming any parameter, including the capitalized BreastfeedingCode,
        ''' changes the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/RiskFactorSearch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function RiskFactorSearch(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String) As String
            ' Invoke matches array positions to parameters. Swapping two entries would send each
            ' value under the other's element name, with no compile error because all five are
            ' String.
            Dim results() As Object = Me.Invoke("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array must match the one built in RiskFactorSearch exactly, because both
        ''' are checked against the same method's parameter list. The callback and state follow the
        ''' five filters.
        ''' </summary>
        Public Function BeginRiskFactorSearch(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A failed search is raised here, once the request has actually run, rather than in
        ''' BeginRiskFactorSearch.
        ''' </summary>
        Public Function EndRiskFactorSearch(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the six-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RiskFactorSearchAsync(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String)
            Me.RiskFactorSearchAsync(description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' As in the other Async methods, the field is tested on every call, so AddressOf is
        ''' evaluated only for the first event-style search on this proxy instance.
        ''' </summary>
        Public Overloads Sub RiskFactorSearchAsync(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String, ByVal userState As Object)
            If (Me.RiskFactorSearchOperationCompleted Is Nothing) Then
                Me.RiskFactorSearchOperationCompleted = AddressOf Me.OnRiskFactorSearchOperationCompleted
            End If
            Me.InvokeAsync("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode}, Me.RiskFactorSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RiskFactorSearchCompleted only when a handler is attached. The cast of arg relies
        ''' on what InvokeAsync always passes to its callback.
        ''' </summary>
        Private Sub OnRiskFactorSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.RiskFactorSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RiskFactorSearchCompleted(Me, New RiskFactorSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no arguments, so the wrapped request element has no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStatePrograms", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetStatePrograms() As String
            ' New Object(-1) {} declares an upper bound of -1, giving an array of length 0 (upper
            ' bound plus one), which matches the zero parameters.
            Dim results() As Object = Me.Invoke("GetStatePrograms", New Object(-1) {})
            ' The reply string is the only content the caller receives; no out parameters exist to
            ' follow it in results.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same empty argument array, so the only inputs are the callback and asyncState.
        ''' </summary>
        Public Function BeginGetStatePrograms(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStatePrograms", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginGetStatePrograms. Calling it with a result from another Begin method
        ''' does not re-route that result to this operation.
        ''' </summary>
        Public Function EndGetStatePrograms(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetStateProgramsAsync()
            Me.GetStateProgramsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' An empty argument array is sent here as well; only userState distinguishes one pending
        ''' call from another.
        ''' </summary>
        Public Overloads Sub GetStateProgramsAsync(ByVal userState As Object)
            If (Me.GetStateProgramsOperationCompleted Is Nothing) Then
                Me.GetStateProgramsOperationCompleted = AddressOf Me.OnGetStateProgramsOperationCompleted
            End If
            Me.InvokeAsync("GetStatePrograms", New Object(-1) {}, Me.GetStateProgramsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when GetStateProgramsCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetStateProgramsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateProgramsCompleted(Me, New GetStateProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends agencyId as the single child of the wrapped request and returns the service's list
        ''' as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyProgramLocationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAgencyProgramLocationListItems(ByVal agencyId As String) As String
            ' Wraps the single agencyId in a one-element array; the position must still match the
            ' parameter list.
            Dim results() As Object = Me.Invoke("GetAgencyProgramLocationListItems", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes the same one-element array as the blocking form, followed by the callback and
        ''' state.
        ''' </summary>
        Public Function BeginGetAgencyProgramLocationListItems(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgencyProgramLocationListItems", New Object() {agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the agency request and returns the string reply.
        ''' </summary>
        Public Function EndGetAgencyProgramLocationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetAgencyProgramLocationListItemsAsync(ByVal agencyId As String)
            Me.GetAgencyProgramLocationListItemsAsync(agencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the request without blocking.
        ''' </summary>
        Public Overloads Sub GetAgencyProgramLocationListItemsAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetAgencyProgramLocationListItemsOperationCompleted Is Nothing) Then
                Me.GetAgencyProgramLocationListItemsOperationCompleted = AddressOf Me.OnGetAgencyProgramLocationListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetAgencyProgramLocationListItems", New Object() {agencyId}, Me.GetAgencyProgramLocationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in the operation's event-args type, but only when a subscriber
        ''' exists.
        ''' </summary>
        Private Sub OnGetAgencyProgramLocationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAgencyProgramLocationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAgencyProgramLocationListItemsCompleted(Me, New GetAgencyProgramLocationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' serviceSiteIds is a single array-valued parameter, serialized with one child element per
        ''' site id. fromDate and toDate are Date values boxed into the Object array and written as
        ''' XML dateTime values, where each Date's Kind decides whether a time-zone offset is
        ''' written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetReferrals(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Example: an agency id, sites {"1","2"} and two dates give a four-entry array whose
            ' second entry is the whole site array, not its separate elements.
            Dim results() As Object = Me.Invoke("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The site array and both dates must keep the same positions as in GetReferrals.
        ''' </summary>
        Public Function BeginGetReferrals(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unwraps the referrals string once the Begin call has finished, or rethrows its error.
        ''' </summary>
        Public Function EndGetReferrals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetReferralsAsync(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetReferralsAsync(agencyId, serviceSiteIds, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Dates are boxed when the array is built, so changing the caller's variables afterwards
        ''' does not change the request.
        ''' </summary>
        Public Overloads Sub GetReferralsAsync(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetReferralsOperationCompleted Is Nothing) Then
                Me.GetReferralsOperationCompleted = AddressOf Me.OnGetReferralsOperationCompleted
            End If
            Me.InvokeAsync("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate}, Me.GetReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetReferralsCompleted with the forwarded results when a handler is attached.
        ''' </summary>
        Private Sub OnGetReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReferralsCompleted(Me, New GetReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' referralsXml is a plain string parameter, so the serializer escapes its markup
        ''' characters and the XML travels as text content, not as nested elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveReferralContacts(ByVal referralsXml As String) As String
            ' The reply string is returned unparsed; this proxy never inspects it.
            Dim results() As Object = Me.Invoke("SaveReferralContacts", New Object() {referralsXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same escaped string payload without blocking.
        ''' </summary>
        Public Function BeginSaveReferralContacts(ByVal referralsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveReferralContacts", New Object() {referralsXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the save and returns the service's string reply.
        ''' </summary>
        Public Function EndSaveReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveReferralContactsAsync(ByVal referralsXml As String)
            Me.SaveReferralContactsAsync(referralsXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the save.
        ''' </summary>
        Public Overloads Sub SaveReferralContactsAsync(ByVal referralsXml As String, ByVal userState As Object)
            If (Me.SaveReferralContactsOperationCompleted Is Nothing) Then
                Me.SaveReferralContactsOperationCompleted = AddressOf Me.OnSaveReferralContactsOperationCompleted
            End If
            Me.InvokeAsync("SaveReferralContacts", New Object() {referralsXml}, Me.SaveReferralContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A save that completes while no handler is attached goes unreported.
        ''' </summary>
        Private Sub OnSaveReferralContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReferralContactsCompleted(Me, New SaveReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as SaveReferralContacts and differs only in operation name and
        ''' SOAPAction. A wrong name string therefore sends the same XML to the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteReferrals(ByVal referralsXml As String) As String
            ' The string "DeleteReferrals" selects both the method metadata and the action header
            ' for this request.
            Dim results() As Object = Me.Invoke("DeleteReferrals", New Object() {referralsXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same operation string as the blocking form, so both reach the same service
        ''' action.
        ''' </summary>
        Public Function BeginDeleteReferrals(ByVal referralsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteReferrals", New Object() {referralsXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the delete and returns the reply string.
        ''' </summary>
        Public Function EndDeleteReferrals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub DeleteReferralsAsync(ByVal referralsXml As String)
            Me.DeleteReferralsAsync(referralsXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the delete.
        ''' </summary>
        Public Overloads Sub DeleteReferralsAsync(ByVal referralsXml As String, ByVal userState As Object)
            If (Me.DeleteReferralsOperationCompleted Is Nothing) Then
                Me.DeleteReferralsOperationCompleted = AddressOf Me.OnDeleteReferralsOperationCompleted
            End If
            Me.InvokeAsync("DeleteReferrals", New Object() {referralsXml}, Me.DeleteReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion data only when DeleteReferralsCompleted has subscribers.
        ''' </summary>
        Private Sub OnDeleteReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReferralsCompleted(Me, New DeleteReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetReferrals, this operation leads with the clinic-id array and takes no agency
        ''' id. Each id is serialized as its own child element, followed by the two dateTime values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibilityNoticeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetIneligibilityNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The entire selectedClinicIds array occupies slot 0 of the argument array, with
            ' fromDate and toDate in slots 1 and 2.
            Dim results() As Object = Me.Invoke("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Keeps the same three-slot layout as the blocking form, followed by the callback and
        ''' state.
        ''' </summary>
        Public Function BeginGetIneligibilityNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the notice list string, or rethrows the request's error.
        ''' </summary>
        Public Function EndGetIneligibilityNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetIneligibilityNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetIneligibilityNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the request.
        ''' </summary>
        Public Overloads Sub GetIneligibilityNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetIneligibilityNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetIneligibilityNoticeListItemsOperationCompleted = AddressOf Me.OnGetIneligibilityNoticeListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate}, Me.GetIneligibilityNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion data only when a handler is attached.
        ''' </summary>
        Private Sub OnGetIneligibilityNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIneligibilityNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIneligibilityNoticeListItemsCompleted(Me, New GetIneligibilityNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single stateWicId, like GetAddressLabelsForMember, but is bound to its own
        ''' SOAPAction and request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantWithAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantWithAlerts(ByVal stateWicId As String) As String
            ' Wraps stateWicId in a one-element array for Invoke.
            Dim results() As Object = Me.Invoke("GetParticipantWithAlerts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same one-element array without blocking.
        ''' </summary>
        Public Function BeginGetParticipantWithAlerts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipantWithAlerts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the participant string, or rethrows the request's error.
        ''' </summary>
        Public Function EndGetParticipantWithAlerts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetParticipantWithAlertsAsync(ByVal stateWicId As String)
            Me.GetParticipantWithAlertsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the lookup.
        ''' </summary>
        Public Overloads Sub GetParticipantWithAlertsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetParticipantWithAlertsOperationCompleted Is Nothing) Then
                Me.GetParticipantWithAlertsOperationCompleted = AddressOf Me.OnGetParticipantWithAlertsOperationCompleted
            End If
            Me.InvokeAsync("GetParticipantWithAlerts", New Object() {stateWicId}, Me.GetParticipantWithAlertsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion data only when GetParticipantWithAlertsCompleted has
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetParticipantWithAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantWithAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantWithAlertsCompleted(Me, New GetParticipantWithAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter order is two dates, the stateWicId string, and then MinEffDate. Date is a
        ''' value type, so passing Nothing for any of the three sends Date.MinValue rather than
        ''' omitting the element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantSummaryInfo", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date) As String
            ' The four slots must follow the declared parameter order, since Invoke names each
            ' element by position.
            Dim results() As Object = Me.Invoke("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Keeps the same four-slot order, followed by the callback and state.
        ''' </summary>
        Public Function BeginGetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the summary string, or rethrows the request's error.
        ''' </summary>
        Public Function EndGetParticipantSummaryInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetParticipantSummaryInfoAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date)
            Me.GetParticipantSummaryInfoAsync(startDate, endDate, stateWicId, MinEffDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then queues the summary request.
        ''' </summary>
        Public Overloads Sub GetParticipantSummaryInfoAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date, ByVal userState As Object)
            If (Me.GetParticipantSummaryInfoOperationCompleted Is Nothing) Then
                Me.GetParticipantSummaryInfoOperationCompleted = AddressOf Me.OnGetParticipantSummaryInfoOperationCompleted
            End If
            Me.InvokeAsync("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate}, Me.GetParticipantSummaryInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion data only when a handler is attached.
        ''' </summary>
        Private Sub OnGetParticipantSummaryInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantSummaryInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantSummaryInfoCompleted(Me, New GetParticipantSummaryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the pregnancy string as the only child of the wrapped request and blocks until the
        ''' reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePregnancy", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SavePregnancy(ByVal pregnancy As String) As String
            ' Any special characters in the pregnancy string are escaped in transit, like the
            ' other string payloads.
            Dim results() As Object = Me.Invoke("SavePregnancy", New Object() {pregnancy})
            ' Returns the service's reply unchanged; a Nothing result stays Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
