' Wraps several remote SOAP operations on referrals, ineligibility notices, participant alerts and
' summaries, pregnancy and postpartum saves, staff activity report data and education contacts,
' each in four calling styles built on SoapHttpClientProtocol. The plain method blocks on Invoke,
' the Begin/End pair follows the IAsyncResult pattern, and the Async overloads start an
' event-based call whose completion comes back through a private On...OperationCompleted handler
' that raises the matching Completed event. Each operation keeps a lazily created callback
' delegate field, shared by every event-based call of that operation on this instance. Apart from
' the staff activity report, which returns a DataSet, each operation passes payloads and results
' as strings.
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
        ''' Completion handler for the event-based agency program location call; InvokeAsync calls
        ''' it once the response or an error arrives, on the synchronization context captured when
        ''' the call was started.
        ''' </summary>
        Private Sub OnGetAgencyProgramLocationListItemsOperationCompleted(ByVal arg As Object)
            ' The hidden ...Event backing field is Nothing when no handler is attached, so in that
            ' case the result, including any error, is dropped silently.
            If (Not (Me.GetAgencyProgramLocationListItemsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs boxed as Object, so this
                ' cast cannot fail for calls started by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied unchanged, so a handler must check
                ' Error and Cancelled before it reads Results.
                RaiseEvent GetAgencyProgramLocationListItemsCompleted(Me, New GetAgencyProgramLocationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReferrals(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Invoke finds the SOAP action and namespaces through the attribute on the method
            ' named by the string, so the string must match this method's name exactly. The array
            ' order must match the parameter order, because the serializer maps the values by
            ' position. Wrapped style puts the four values inside a GetReferrals element in the
            ' request namespace. A SOAP fault comes back as a thrown SoapException rather than as
            ' a returned value.
            Dim results() As Object = Me.Invoke("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate})
            ' The single return value is always at index 0; a nil response yields Nothing, not an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReferrals(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later go to
            ' EndGetReferrals, and callback and asyncState pass through untouched.
            Return Me.BeginInvoke("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by BeginGetReferrals finishes and rethrows
            ' any failure here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReferralsAsync(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' A Nothing userState is allowed, but CancelAsync then cannot target this particular
            ' call.
            Me.GetReferralsAsync(agencyId, serviceSiteIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReferralsAsync(ByVal agencyId As String, ByVal serviceSiteIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The delegate is created on first use only and then reused for every later
            ' GetReferrals event-based call on this client.
            If (Me.GetReferralsOperationCompleted Is Nothing) Then
                Me.GetReferralsOperationCompleted = AddressOf Me.OnGetReferralsOperationCompleted
            End If
            ' Returns at once. The result arrives later through OnGetReferralsOperationCompleted,
            ' and a non-null userState should differ from those of calls still pending, since the
            ' base class keys pending calls by it.
            Me.InvokeAsync("GetReferrals", New Object() {agencyId, serviceSiteIds, fromDate, toDate}, Me.GetReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch pattern as the other completion handlers: it does nothing without
        ''' subscribers and otherwise converts the arguments into the GetReferrals event's own
        ''' argument type.
        ''' </summary>
        Private Sub OnGetReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReferralsCompleted(Me, New GetReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveReferralContacts(ByVal referralsXml As String) As String
            ' The XML payload travels as one string argument, so its content is not checked or
            ' parsed on the client side; the service's answer comes back as a string too.
            Dim results() As Object = Me.Invoke("SaveReferralContacts", New Object() {referralsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveReferralContacts(ByVal referralsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndSaveReferralContacts; calling End with an IAsyncResult from a
            ' different Begin method is not supported by EndInvoke.
            Return Me.BeginInvoke("SaveReferralContacts", New Object() {referralsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Any transport error or SOAP fault from the save surfaces here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveReferralContactsAsync(ByVal referralsXml As String)
            ' Convenience overload that forwards with no user state.
            Me.SaveReferralContactsAsync(referralsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveReferralContactsAsync(ByVal referralsXml As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per operation, so repeated calls do not allocate a
            ' new callback each time.
            If (Me.SaveReferralContactsOperationCompleted Is Nothing) Then
                Me.SaveReferralContactsOperationCompleted = AddressOf Me.OnSaveReferralContactsOperationCompleted
            End If
            ' Several saves may run at once. Each one's completion is routed back with its own
            ' userState, which tells the handlers apart.
            Me.InvokeAsync("SaveReferralContacts", New Object() {referralsXml}, Me.SaveReferralContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveReferralContactsCompleted only when a handler is attached; otherwise the
        ''' outcome of the save is not observed anywhere.
        ''' </summary>
        Private Sub OnSaveReferralContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReferralContactsCompleted(Me, New SaveReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteReferrals(ByVal referralsXml As String) As String
            ' Same single-string shape as SaveReferralContacts, but it is bound to the
            ' DeleteReferrals SOAP action through its attribute.
            Dim results() As Object = Me.Invoke("DeleteReferrals", New Object() {referralsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteReferrals(ByVal referralsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the delete; nothing is sent back until EndDeleteReferrals or
            ' the callback runs.
            Return Me.BeginInvoke("DeleteReferrals", New Object() {referralsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteReferrals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast expects the service to return a string element; a different type would fail
            ' here with InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteReferralsAsync(ByVal referralsXml As String)
            ' Forwards to the userState overload with Nothing.
            Me.DeleteReferralsAsync(referralsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReferralsAsync(ByVal referralsXml As String, ByVal userState As Object)
            ' The check-then-assign is not locked, but a race only creates an equivalent delegate,
            ' so the outcome is the same.
            If (Me.DeleteReferralsOperationCompleted Is Nothing) Then
                Me.DeleteReferralsOperationCompleted = AddressOf Me.OnDeleteReferralsOperationCompleted
            End If
            ' The call is queued and the method returns at once. Failures are reported through the
            ' Error property of the event arguments, not thrown here.
            Me.InvokeAsync("DeleteReferrals", New Object() {referralsXml}, Me.DeleteReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the delete completes, fails or is cancelled; the Cancelled flag is set when
        ''' CancelAsync was called with this call's userState.
        ''' </summary>
        Private Sub OnDeleteReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReferralsCompleted(Me, New DeleteReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibilityNoticeListItem"& _ 
            "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIneligibilityNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The SOAP action string in the attribute above is split across two source lines but
            ' joins into a single action name. The clinic id array and both dates are sent as
            ' given, and the client does not check that fromDate comes before toDate.
            Dim results() As Object = Me.Invoke("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIneligibilityNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order here must stay the same as in the synchronous overload and the Async
            ' overload, since all three feed the same request.
            Return Me.BeginInvoke("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIneligibilityNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the asynchronous call has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIneligibilityNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards to the userState overload with Nothing.
            Me.GetIneligibilityNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIneligibilityNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The field holds the callback passed to InvokeAsync, so it must be set before the
            ' call below.
            If (Me.GetIneligibilityNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetIneligibilityNoticeListItemsOperationCompleted = AddressOf Me.OnGetIneligibilityNoticeListItemsOperationCompleted
            End If
            ' The array contains only the request values; userState is kept by the base class and
            ' never sent to the service.
            Me.InvokeAsync("GetIneligibilityNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate}, Me.GetIneligibilityNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion dispatch for the ineligibility notice list request.
        ''' </summary>
        Private Sub OnGetIneligibilityNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIneligibilityNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIneligibilityNoticeListItemsCompleted(Me, New GetIneligibilityNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantWithAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantWithAlerts(ByVal stateWicId As String) As String
            ' Takes a single identifier and returns the service's reply as a string. With Option
            ' Strict Off the caller's argument is converted implicitly to String before it reaches
            ' this method.
            Dim results() As Object = Me.Invoke("GetParticipantWithAlerts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipantWithAlerts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Hands the identifier to BeginInvoke together with the caller's callback and state.
            Return Me.BeginInvoke("GetParticipantWithAlerts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipantWithAlerts(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string the synchronous GetParticipantWithAlerts would have
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantWithAlertsAsync(ByVal stateWicId As String)
            ' Forwards to the userState overload with Nothing.
            Me.GetParticipantWithAlertsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantWithAlertsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Builds the completion delegate the first time only.
            If (Me.GetParticipantWithAlertsOperationCompleted Is Nothing) Then
                Me.GetParticipantWithAlertsOperationCompleted = AddressOf Me.OnGetParticipantWithAlertsOperationCompleted
            End If
            ' The event is raised on the context that was current here, which for a UI thread
            ' means the handler can update controls directly.
            Me.InvokeAsync("GetParticipantWithAlerts", New Object() {stateWicId}, Me.GetParticipantWithAlertsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the finished request to GetParticipantWithAlertsCompleted subscribers.
        ''' </summary>
        Private Sub OnGetParticipantWithAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantWithAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantWithAlertsCompleted(Me, New GetParticipantWithAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantSummaryInfo", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date) As String
            ' MinEffDate keeps its leading capital because the wire element name is taken from the
            ' parameter name, so renaming it would change the request XML. The values go in
            ' signature order: the start date, the end date, the identifier and then MinEffDate.
            Dim results() As Object = Me.Invoke("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four values in the same order as the synchronous call, followed by the callback
            ' and state.
            Return Me.BeginInvoke("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipantSummaryInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error raised during the summary request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantSummaryInfoAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date)
            ' Forwards to the userState overload with Nothing.
            Me.GetParticipantSummaryInfoAsync(startDate, endDate, stateWicId, MinEffDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantSummaryInfoAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date, ByVal userState As Object)
            ' Uses one delegate field per operation, so summary completions never reach another
            ' operation's handler.
            If (Me.GetParticipantSummaryInfoOperationCompleted Is Nothing) Then
                Me.GetParticipantSummaryInfoOperationCompleted = AddressOf Me.OnGetParticipantSummaryInfoOperationCompleted
            End If
            ' Sends the same four values as GetParticipantSummaryInfo, in the same order.
            Me.InvokeAsync("GetParticipantSummaryInfo", New Object() {startDate, endDate, stateWicId, MinEffDate}, Me.GetParticipantSummaryInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when no handler is attached to GetParticipantSummaryInfoCompleted.
        ''' </summary>
        Private Sub OnGetParticipantSummaryInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantSummaryInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantSummaryInfoCompleted(Me, New GetParticipantSummaryInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePregnancy", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SavePregnancy(ByVal pregnancy As String) As String
            ' The pregnancy data travels as one opaque string. Whatever the service replies with
            ' is returned unchanged.
            Dim results() As Object = Me.Invoke("SavePregnancy", New Object() {pregnancy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePregnancy(ByVal pregnancy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SavePregnancy without waiting for the reply.
            Return Me.BeginInvoke("SavePregnancy", New Object() {pregnancy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePregnancy(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSavePregnancy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePregnancyAsync(ByVal pregnancy As String)
            ' Forwards to the userState overload with Nothing.
            Me.SavePregnancyAsync(pregnancy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePregnancyAsync(ByVal pregnancy As String, ByVal userState As Object)
            ' Sets the completion delegate on first use.
            If (Me.SavePregnancyOperationCompleted Is Nothing) Then
                Me.SavePregnancyOperationCompleted = AddressOf Me.OnSavePregnancyOperationCompleted
            End If
            ' Returns at once; the save's outcome is reported only through SavePregnancyCompleted.
            Me.InvokeAsync("SavePregnancy", New Object() {pregnancy}, Me.SavePregnancyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class arguments into SavePregnancyCompletedEventArgs.
        ''' </summary>
        Private Sub OnSavePregnancyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePregnancyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePregnancyCompleted(Me, New SavePregnancyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePostpartum", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePostpartum(ByVal postpartum As String) As String
            ' Mirrors SavePregnancy, with a different SOAP action and argument element name.
            Dim results() As Object = Me.Invoke("SavePostpartum", New Object() {postpartum})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePostpartum(ByVal postpartum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SavePostpartum.
            Return Me.BeginInvoke("SavePostpartum", New Object() {postpartum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePostpartum(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the postpartum save finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePostpartumAsync(ByVal postpartum As String)
            ' Forwards to the userState overload with Nothing.
            Me.SavePostpartumAsync(postpartum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePostpartumAsync(ByVal postpartum As String, ByVal userState As Object)
            ' Sets the completion delegate on first use.
            If (Me.SavePostpartumOperationCompleted Is Nothing) Then
                Me.SavePostpartumOperationCompleted = AddressOf Me.OnSavePostpartumOperationCompleted
            End If
            ' Queues the postpartum save with its own completion callback.
            Me.InvokeAsync("SavePostpartum", New Object() {postpartum}, Me.SavePostpartumOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SavePostpartumCompleted with the copied outcome.
        ''' </summary>
        Private Sub OnSavePostpartumOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePostpartumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePostpartumCompleted(Me, New SavePostpartumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStaffActivityReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStaffActivityReportData(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String) As System.Data.DataSet
            ' The values go as month, year, report type, clinicId and then agencyId. The enum is
            ' written by its member name in the XML, and month and year are not range-checked
            ' before they are sent.
            Dim results() As Object = Me.Invoke("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId})
            ' The DataSet comes back deserialized from the response, so this cast expects a
            ' DataSet object rather than a string.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStaffActivityReportData(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the report request; the DataSet is obtained later through
            ' EndGetStaffActivityReportData.
            Return Me.BeginInvoke("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStaffActivityReportData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing element in the response yields Nothing, not an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStaffActivityReportDataAsync(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String)
            ' Forwards to the userState overload with Nothing.
            Me.GetStaffActivityReportDataAsync(month, year, reportType, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStaffActivityReportDataAsync(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' Sets the completion delegate on first use.
            If (Me.GetStaffActivityReportDataOperationCompleted Is Nothing) Then
                Me.GetStaffActivityReportDataOperationCompleted = AddressOf Me.OnGetStaffActivityReportDataOperationCompleted
            End If
            ' Report data is read through the event arguments' results once the call finishes.
            Me.InvokeAsync("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId}, Me.GetStaffActivityReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches the report completion, including errors, to subscribers.
        ''' </summary>
        Private Sub OnGetStaffActivityReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStaffActivityReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStaffActivityReportDataCompleted(Me, New GetStaffActivityReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEducationContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEducationContacts(ByVal stateWicId As String) As String
            ' Sends the identifier as the single request value.
            Dim results() As Object = Me.Invoke("GetEducationContacts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEducationContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the education contacts request.
            Return Me.BeginInvoke("GetEducationContacts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEducationContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string result at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEducationContactsAsync(ByVal stateWicId As String)
            ' Forwards to the userState overload with Nothing.
            Me.GetEducationContactsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEducationContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Sets the completion delegate on first use.
            If (Me.GetEducationContactsOperationCompleted Is Nothing) Then
                Me.GetEducationContactsOperationCompleted = AddressOf Me.OnGetEducationContactsOperationCompleted
            End If
            ' Returns immediately; the result arrives through GetEducationContactsCompleted.
            Me.InvokeAsync("GetEducationContacts", New Object() {stateWicId}, Me.GetEducationContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEducationContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEducationContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the raw results array together with the error and
                ' cancellation state and the caller's userState.
                RaiseEvent GetEducationContactsCompleted(Me, New GetEducationContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
