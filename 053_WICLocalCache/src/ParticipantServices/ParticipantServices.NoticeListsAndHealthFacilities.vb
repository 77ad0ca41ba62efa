' Client-side SOAP calls for participant notice lists, household address labels and several save
' operations, each sending arrays, dates or one string and getting one string back. Most
' operations come in several shapes that all end in the base SoapHttpClientProtocol: a blocking
' call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based
' Async call through InvokeAsync. The Async shape caches a per-operation delegate that routes
' completion to an On...OperationCompleted handler, which raises the matching Completed event. The
' operation name string, the order of values in each parameter array and the attributed blocking
' method must stay in step, because the base class looks up an operation's serialization details
' by that name. Option Strict Off permits late binding and implicit narrowing here, though every
' result below is converted with an explicit CType.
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
        Public Function BeginGetCheckPickupListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking and returns the IAsyncResult that must later be
            ' passed to EndGetCheckPickupListItems. The callback, if given, runs when the response
            ' arrives, and asyncState rides along on the result for the caller's use. The array
            ' order (clinic ids, from date, to date, agency id) is the order the values are
            ' serialized into the request.
            Return Me.BeginInvoke("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCheckPickupListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits until the call started by BeginGetCheckPickupListItems has finished
            ' and rethrows any fault or transport error from it, so failures surface here rather
            ' than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the operation's return value. CType of a missing (Nothing) value yields
            ' a Nothing string rather than an exception, so callers can receive Nothing as well as
            ' text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCheckPickupListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String)
            ' Convenience overload that passes Nothing as userState, so the completions of several
            ' calls made through it cannot be told apart by their UserState.
            Me.GetCheckPickupListItemsAsync(selectedClinicIds, fromDate, toDate, agencyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCheckPickupListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal userState As Object)
            ' The completion delegate is created once, on first use, and kept in the field, so
            ' later calls reuse the same delegate instead of building a new one each time.
            If (Me.GetCheckPickupListItemsOperationCompleted Is Nothing) Then
                Me.GetCheckPickupListItemsOperationCompleted = AddressOf Me.OnGetCheckPickupListItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or an error arrives, the base class
            ' calls the cached delegate with an InvokeCompletedEventArgs that carries userState
            ' back, so a handler can match the completion to this call.
            Me.InvokeAsync("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, Me.GetCheckPickupListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's generic completion data into the operation-specific event args
        ''' and raises GetCheckPickupListItemsCompleted.
        ''' </summary>
        Private Sub OnGetCheckPickupListItemsOperationCompleted(ByVal arg As Object)
            ' GetCheckPickupListItemsCompletedEvent is the hidden delegate field that VB creates
            ' behind the event. When no handler is attached, no args object is built and the
            ' completion, including any error it carried, goes unreported.
            If (Not (Me.GetCheckPickupListItemsCompletedEvent) Is Nothing) Then
                ' For calls started by the InvokeAsync above, arg is the InvokeCompletedEventArgs
                ' built by the base class, so this narrowing cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed or
                ' cancelled call still raises the event, with the problem reported in Error or
                ' Cancelled instead of being thrown.
                RaiseEvent GetCheckPickupListItemsCompleted(Me, New GetCheckPickupListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingTerminationNoticeLi"& _ 
            "stItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPendingTerminationNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String) As String
            ' Blocks the calling thread until the service answers. A SOAP fault is thrown from
            ' here as a SoapException. The string must equal this method's own name, because
            ' Invoke finds the SOAP action, namespaces and literal wrapped format from the
            ' attribute on the method of that name. For example, clinic ids {"3","7"}, two dates
            ' and agency "1" become a four-element array in exactly this order.
            Dim results() As Object = Me.Invoke("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID})
            ' Only the first slot is read, because the operation has no ByRef parameters and
            ' returns a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPendingTerminationNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as the blocking GetPendingTerminationNoticeListItems, but the caller
            ' keeps the thread and must pair this with EndGetPendingTerminationNoticeListItems to
            ' get the string or the exception.
            Return Me.BeginInvoke("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPendingTerminationNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error from the call, so this must be
            ' reached even when the caller only cares whether the call succeeded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String)
            ' Passes Nothing as userState, so handlers of
            ' GetPendingTerminationNoticeListItemsCompleted cannot tell concurrent calls made
            ' through this overload apart.
            Me.GetPendingTerminationNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, agencyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal userState As Object)
            ' Lazy one-time creation of the delegate that routes completion to
            ' OnGetPendingTerminationNoticeListItemsOperationCompleted.
            If (Me.GetPendingTerminationNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetPendingTerminationNoticeListItemsOperationCompleted = AddressOf Me.OnGetPendingTerminationNoticeListItemsOperationCompleted
            End If
            ' The dates are passed through unchecked, so any rule about fromDate preceding toDate
            ' is left to the service.
            Me.InvokeAsync("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, Me.GetPendingTerminationNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the event-based call finishes and converts the base class's data into
        ''' GetPendingTerminationNoticeListItemsCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPendingTerminationNoticeListItemsOperationCompleted(ByVal arg As Object)
            ' Skips building the args when nothing is subscribed to
            ' GetPendingTerminationNoticeListItemsCompleted, so an unobserved failure is dropped
            ' silently.
            If (Not (Me.GetPendingTerminationNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed over whole, so the event args read the returned
                ' string from its first element.
                RaiseEvent GetPendingTerminationNoticeListItemsCompleted(Me, New GetPendingTerminationNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdAddressLabels", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdAddressLabels(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String) As String
            ' Takes no dates or agency, only two string arrays. Each array is serialized as a
            ' repeated element, and clinic ids must come before WIC categories to match the
            ' service's parameter order.
            Dim results() As Object = Me.Invoke("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories})
            ' The label data comes back as one string. A Nothing element gives a Nothing string
            ' rather than an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHouseholdAddressLabels(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the label request without blocking. The IAsyncResult it returns is the only
            ' handle for collecting the answer through EndGetHouseholdAddressLabels.
            Return Me.BeginInvoke("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHouseholdAddressLabels(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the asynchronous call here, on the caller of End, not on the
            ' thread that started it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String)
            ' Forwards with a Nothing userState to the full overload, which does the actual work.
            Me.GetHouseholdAddressLabelsAsync(selectedClinicIds, selectedWicCategories, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String, ByVal userState As Object)
            ' The cached delegate is shared by every event-based label call on this proxy
            ' instance.
            If (Me.GetHouseholdAddressLabelsOperationCompleted Is Nothing) Then
                Me.GetHouseholdAddressLabelsOperationCompleted = AddressOf Me.OnGetHouseholdAddressLabelsOperationCompleted
            End If
            ' The array passed here must match the one built by the blocking and Begin forms,
            ' since all three send the same GetHouseholdAddressLabels operation.
            Me.InvokeAsync("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories}, Me.GetHouseholdAddressLabelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHouseholdAddressLabelsOperationCompleted(ByVal arg As Object)
            ' With no subscriber to GetHouseholdAddressLabelsCompleted, the result of the call is
            ' discarded.
            If (Not (Me.GetHouseholdAddressLabelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion reaches handlers only through this event; nothing else here keeps
                ' the result.
                RaiseEvent GetHouseholdAddressLabelsCompleted(Me, New GetHouseholdAddressLabelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNonParticipationRemainderNo"& _ 
            "ticeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNonParticipationRemainderNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String) As String
            ' In the wrapped style, each parameter name becomes the name of its request element.
            ' This method spells the last parameter AgencyID, unlike agencyID elsewhere, so
            ' renaming it would change the XML sent to the service.
            Dim results() As Object = Me.Invoke("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID})
            ' The returned string is whatever the service placed in its single response element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNonParticipationRemainderNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the non-participation query. The values and their order match the
            ' blocking call exactly.
            Return Me.BeginInvoke("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNonParticipationRemainderNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from
            ' BeginGetNonParticipationRemainderNoticeListItems. It blocks if the call is still
            ' running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String)
            ' Nothing as userState means the completion carries no caller state to identify it.
            Me.GetNonParticipationRemainderNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, AgencyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String, ByVal userState As Object)
            ' The delegate is assigned once and then reused for every later event-based call of
            ' this operation.
            If (Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted = AddressOf Me.OnGetNonParticipationRemainderNoticeListItemsOperationCompleted
            End If
            ' Returns immediately. The result arrives later through
            ' GetNonParticipationRemainderNoticeListItemsCompleted.
            Me.InvokeAsync("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID}, Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNonParticipationRemainderNoticeListItemsOperationCompleted(ByVal arg As Object)
            ' The null test on the hidden event field avoids allocating event args when no one is
            ' listening.
            If (Not (Me.GetNonParticipationRemainderNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied as they are, so handlers must check them before
                ' reading the result.
                RaiseEvent GetNonParticipationRemainderNoticeListItemsCompleted(Me, New GetNonParticipationRemainderNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingCertificationListItem"& _ 
            "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPendingCertificationListItems(ByVal selectedClinicIds() As String, ByVal agencyId As String) As String
            ' Filters by clinic ids and agency id only, with no date range, so the request carries
            ' two elements.
            Dim results() As Object = Me.Invoke("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId})
            ' Single string result taken from the first slot of the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPendingCertificationListItems(ByVal selectedClinicIds() As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Two-value array, in the same order as the blocking call, plus the usual callback and
            ' state for the Begin/End pattern.
            Return Me.BeginInvoke("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPendingCertificationListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' The End half rethrows any SOAP fault or network error raised while the call ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal selectedClinicIds() As String, ByVal agencyId As String)
            ' Delegates to the userState overload with Nothing.
            Me.GetPendingCertificationListItemsAsync(selectedClinicIds, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal selectedClinicIds() As String, ByVal agencyId As String, ByVal userState As Object)
            ' One delegate per proxy instance for this operation, created on first use.
            If (Me.GetPendingCertificationListItemsOperationCompleted Is Nothing) Then
                Me.GetPendingCertificationListItemsOperationCompleted = AddressOf Me.OnGetPendingCertificationListItemsOperationCompleted
            End If
            ' The completion is routed to OnGetPendingCertificationListItemsOperationCompleted
            ' through the cached delegate.
            Me.InvokeAsync("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId}, Me.GetPendingCertificationListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPendingCertificationListItemsOperationCompleted(ByVal arg As Object)
            ' Builds event args only when GetPendingCertificationListItemsCompleted has at least
            ' one handler.
            If (Not (Me.GetPendingCertificationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault during the call appears here in invokeArgs.Error, not as a thrown
                ' exception.
                RaiseEvent GetPendingCertificationListItemsCompleted(Me, New GetPendingCertificationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationIneligibiliyNo"& _ 
            "tices", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertificationIneligibiliyNotices(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String) As String
            ' The fourth value is stateWicId rather than an agency id. The operation name keeps
            ' its existing spelling, which must match the attribute's action and the method name
            ' for Invoke's lookup to succeed.
            Dim results() As Object = Me.Invoke("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId})
            ' The notices come back as one string from the first result slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertificationIneligibiliyNotices(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. The array of clinic ids, both dates and the state WIC id must keep this
            ' order to serialize into the right elements.
            Return Me.BeginInvoke("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertificationIneligibiliyNotices(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the notice call finishes and surfaces any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String)
            ' Forwards with Nothing userState.
            Me.GetCertificationIneligibiliyNoticesAsync(selectedClinicIds, fromDate, toDate, stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String, ByVal userState As Object)
            ' First event-based call creates the completion delegate, and later calls reuse it.
            If (Me.GetCertificationIneligibiliyNoticesOperationCompleted Is Nothing) Then
                Me.GetCertificationIneligibiliyNoticesOperationCompleted = AddressOf Me.OnGetCertificationIneligibiliyNoticesOperationCompleted
            End If
            ' The name string here must equal the blocking method's name, or the base class cannot
            ' find the operation's metadata.
            Me.InvokeAsync("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId}, Me.GetCertificationIneligibiliyNoticesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationIneligibiliyNoticesOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completion and any error are discarded.
            If (Not (Me.GetCertificationIneligibiliyNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in GetCertificationIneligibiliyNoticesCompletedEventArgs
                ' for the event handlers.
                RaiseEvent GetCertificationIneligibiliyNoticesCompleted(Me, New GetCertificationIneligibiliyNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHealthFacility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHealthFacility(ByVal healthFacility As String) As String
            ' The whole health facility is sent as one string argument and the reply is one
            ' string. The meaning of both strings is settled by the service, not here.
            Dim results() As Object = Me.Invoke("SaveHealthFacility", New Object() {healthFacility})
            ' The save's reply string, or Nothing if the service returned no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveHealthFacility(ByVal healthFacility As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking save. The caller must call EndSaveHealthFacility to learn whether the
            ' save failed.
            Return Me.BeginInvoke("SaveHealthFacility", New Object() {healthFacility}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveHealthFacility(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault from the save is rethrown here, so skipping this call hides save failures.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveHealthFacilityAsync(ByVal healthFacility As String)
            ' Passes Nothing as userState.
            Me.SaveHealthFacilityAsync(healthFacility, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveHealthFacilityAsync(ByVal healthFacility As String, ByVal userState As Object)
            ' Lazy creation of the delegate that routes save completion to
            ' OnSaveHealthFacilityOperationCompleted.
            If (Me.SaveHealthFacilityOperationCompleted Is Nothing) Then
                Me.SaveHealthFacilityOperationCompleted = AddressOf Me.OnSaveHealthFacilityOperationCompleted
            End If
            ' The save request goes out on the base class's asynchronous path, and this method
            ' returns before the service has replied.
            Me.InvokeAsync("SaveHealthFacility", New Object() {healthFacility}, Me.SaveHealthFacilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHealthFacilityOperationCompleted(ByVal arg As Object)
            ' Without a SaveHealthFacilityCompleted handler, the outcome of the save is never
            ' reported.
            If (Not (Me.SaveHealthFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Save errors and cancellation reach handlers through Error and Cancelled on these
                ' args.
                RaiseEvent SaveHealthFacilityCompleted(Me, New SaveHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveIncomeEligibilityAmount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String) As String
            ' Sends the income eligibility amount as one string, so any number formatting is done
            ' by the caller before this point.
            Dim results() As Object = Me.Invoke("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount})
            ' Reply string from the first slot. A missing value gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the income amount save. It pairs with EndSaveIncomeEligibilityAmount.
            Return Me.BeginInvoke("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveIncomeEligibilityAmount(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the save started by BeginSaveIncomeEligibilityAmount.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String)
            ' Forwards with a Nothing userState.
            Me.SaveIncomeEligibilityAmountAsync(incomeEligibilityAmount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String, ByVal userState As Object)
            ' The delegate is cached so repeated saves reuse one routing target.
            If (Me.SaveIncomeEligibilityAmountOperationCompleted Is Nothing) Then
                Me.SaveIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnSaveIncomeEligibilityAmountOperationCompleted
            End If
            ' The completion later raises SaveIncomeEligibilityAmountCompleted through the cached
            ' delegate.
            Me.InvokeAsync("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, Me.SaveIncomeEligibilityAmountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            ' Skips raising when there are no subscribers, which also drops any error from the
            ' save.
            If (Not (Me.SaveIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion fields are copied unchanged into the operation-specific
                ' args.
                RaiseEvent SaveIncomeEligibilityAmountCompleted(Me, New SaveIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalHome", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMedicalHome(ByVal medicalHome As String) As String
            ' One string carries the medical home data, and one string comes back.
            Dim results() As Object = Me.Invoke("SaveMedicalHome", New Object() {medicalHome})
            ' First result slot holds the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMedicalHome(ByVal medicalHome As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the medical home save.
            Return Me.BeginInvoke("SaveMedicalHome", New Object() {medicalHome}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMedicalHome(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply or rethrows the fault of the earlier Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMedicalHomeAsync(ByVal medicalHome As String)
            ' Nothing is used as userState.
            Me.SaveMedicalHomeAsync(medicalHome, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMedicalHomeAsync(ByVal medicalHome As String, ByVal userState As Object)
            ' Cached completion delegate, created on the first event-based save.
            If (Me.SaveMedicalHomeOperationCompleted Is Nothing) Then
                Me.SaveMedicalHomeOperationCompleted = AddressOf Me.OnSaveMedicalHomeOperationCompleted
            End If
            ' Returns immediately, and completion is reported later through
            ' SaveMedicalHomeCompleted.
            Me.InvokeAsync("SaveMedicalHome", New Object() {medicalHome}, Me.SaveMedicalHomeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMedicalHomeOperationCompleted(ByVal arg As Object)
            ' Event args are built only when a handler is attached.
            If (Not (Me.SaveMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the base class's Results, Error, Cancelled and UserState
                ' unchanged.
                RaiseEvent SaveMedicalHomeCompleted(Me, New SaveMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStateUseCaption(ByVal stateUseCaption As String) As String
            ' Sends the state use caption as a single string and returns the service's string
            ' reply.
            Dim results() As Object = Me.Invoke("SaveStateUseCaption", New Object() {stateUseCaption})
            ' Reply string from the first slot, or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the caption save. Its result must be passed to EndSaveStateUseCaption.
            Return Me.BeginInvoke("SaveStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the caption save and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string the service returned for the caption save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStateUseCaptionAsync(ByVal stateUseCaption As String)
            ' Forwards with a Nothing userState to the full overload.
            Me.SaveStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            ' The delegate is created once and routes completion to
            ' OnSaveStateUseCaptionOperationCompleted.
            If (Me.SaveStateUseCaptionOperationCompleted Is Nothing) Then
                Me.SaveStateUseCaptionOperationCompleted = AddressOf Me.OnSaveStateUseCaptionOperationCompleted
            End If
            ' Same operation name and single-element array as the blocking and Begin forms, sent
            ' on the event-based path.
            Me.InvokeAsync("SaveStateUseCaption", New Object() {stateUseCaption}, Me.SaveStateUseCaptionOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
