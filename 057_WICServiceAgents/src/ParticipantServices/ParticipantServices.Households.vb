' Calls a remote SOAP web service for participant, pregnancy, postpartum, certification and
' household data, and returns the single string each operation sends back. Each operation comes in
' three forms that share one wire name and one argument order: a blocking call through Invoke, a
' Begin/End pair on the IAsyncResult pattern, and an event-based Async method whose completion
' callback raises a per-operation Completed event. The event-based form relies on per-instance
' state: a completion delegate field that is created on first use and then reused, and the event
' whose handlers receive the outcome. Every operation is tagged with the compression SOAP
' extension, so its requests and responses pass through that extension. A Begin call yields its
' value or its failure only when the matching End is called with the same IAsyncResult.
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
        ''' The first argument of SoapDocumentMethodAttribute is the SOAPAction header value.
        ''' Literal use with Wrapped style puts the arguments inside one element named after the
        ''' operation, in the request namespace. The compression attribute hooks the method into a
        ''' SOAP extension that sees both the outgoing and the incoming message.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/AssignRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssignRiskFactors(ByVal stateWicId As String, ByVal riskFactorReferences As String) As String
            ' Invoke uses the string "AssignRiskFactors" to find this method's SOAP metadata on
            ' the proxy type. The name must match the .NET method name exactly, and the array must
            ' list the arguments in the signature's order and count, or serialization fails. A
            ' SOAP fault or a transport error surfaces here as an exception, and nothing is
            ' returned.
            Dim results() As Object = Me.Invoke("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences})
            ' Invoke returns the return value first and any out parameters after it. This
            ' operation has no out parameters, so element 0 holds the service's string, or Nothing
            ' if the response element was empty.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the response arrives,
        ''' and asyncState comes back on the IAsyncResult so the caller can match results to
        ''' requests.
        ''' </summary>
        Public Function BeginAssignRiskFactors(ByVal stateWicId As String, ByVal riskFactorReferences As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginAssignRiskFactors returned. EndInvoke blocks
        ''' until the call finishes and rethrows any fault or transport error there, so exceptions
        ''' from the Begin form appear at this line and not in Begin.
        ''' </summary>
        Public Function EndAssignRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' The results array has the same layout as in the synchronous form, so index 0 is the
            ' returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. A call with Nothing as its state is not tracked by state,
        ''' so several such calls can be pending at once, but CancelAsync cannot target any one of
        ''' them.
        ''' </summary>
        Public Overloads Sub AssignRiskFactorsAsync(ByVal stateWicId As String, ByVal riskFactorReferences As String)
            Me.AssignRiskFactorsAsync(stateWicId, riskFactorReferences, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the request on the event-based pattern and returns at once. A non-Nothing
        ''' userState must be unique among this proxy's pending calls, because the base class keys
        ''' pending operations by it and CancelAsync uses it to pick one.
        ''' </summary>
        Public Overloads Sub AssignRiskFactorsAsync(ByVal stateWicId As String, ByVal riskFactorReferences As String, ByVal userState As Object)
            ' The completion delegate is built only on the first Async call and then kept in the
            ' field. Every later call on this instance passes the same delegate instead of
            ' allocating a new one.
            If (Me.AssignRiskFactorsOperationCompleted Is Nothing) Then
                Me.AssignRiskFactorsOperationCompleted = AddressOf Me.OnAssignRiskFactorsOperationCompleted
            End If
            ' InvokeAsync calls the delegate once per request with an InvokeCompletedEventArgs. It
            ' does so on the synchronization context captured when the call began, so a UI caller
            ' gets its event on the UI thread.
            Me.InvokeAsync("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences}, Me.AssignRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The only caller is InvokeAsync through the cached delegate. Its job is to turn the
        ''' generic completion arguments into the operation-specific event.
        ''' </summary>
        Private Sub OnAssignRiskFactorsOperationCompleted(ByVal arg As Object)
            ' AssignRiskFactorsCompletedEvent is the backing field that Visual Basic creates for
            ' the event. When no handler is attached, the result is discarded, including any error
            ' or cancellation, and no event-args object is built.
            If (Not (Me.AssignRiskFactorsCompletedEvent) Is Nothing) Then
                ' The cast is valid because InvokeAsync always passes InvokeCompletedEventArgs to
                ' its completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on Results, Error, Cancelled and UserState unchanged. When Error is set
                ' or Cancelled is true, handlers should check those before reading the result,
                ' since Results then holds no usable value.
                RaiseEvent AssignRiskFactorsCompleted(Me, New AssignRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP binding as the other operations. Here the SOAPAction and wrapper element are
        ''' GetPregnancy, and the one Integer argument is serialized as a child element of that
        ''' wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPregnancy", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetPregnancy(ByVal pregnancyId As Integer) As String
            ' The boxed Integer is serialized by position. For example, GetPregnancy(42) sends New
            ' Object() {42}, and the service's return element comes back as results(0).
            Dim results() As Object = Me.Invoke("GetPregnancy", New Object() {pregnancyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair this with EndGetPregnancy. Without that End call, the returned string and any error
        ''' the request raised are never observed.
        ''' </summary>
        Public Function BeginGetPregnancy(ByVal pregnancyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPregnancy", New Object() {pregnancyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the request is still running, then either returns the service's string or
        ''' throws the fault that ended the call.
        ''' </summary>
        Public Function EndGetPregnancy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A shortcut that sends Nothing as userState. That leaves the call untracked by state, so
        ''' CancelAsync cannot cancel it individually.
        ''' </summary>
        Public Overloads Sub GetPregnancyAsync(ByVal pregnancyId As Integer)
            Me.GetPregnancyAsync(pregnancyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate step and completion path as the other Async methods. Only
        ''' the wire name, the argument array and the event differ.
        ''' </summary>
        Public Overloads Sub GetPregnancyAsync(ByVal pregnancyId As Integer, ByVal userState As Object)
            If (Me.GetPregnancyOperationCompleted Is Nothing) Then
                Me.GetPregnancyOperationCompleted = AddressOf Me.OnGetPregnancyOperationCompleted
            End If
            ' The argument array must match the synchronous GetPregnancy signature, because
            ' InvokeAsync serializes it against that method's SOAP metadata.
            Me.InvokeAsync("GetPregnancy", New Object() {pregnancyId}, Me.GetPregnancyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured synchronization context. It raises GetPregnancyCompleted only when
        ''' at least one handler is subscribed at the moment the response arrives.
        ''' </summary>
        Private Sub OnGetPregnancyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPregnancyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPregnancyCompleted(Me, New GetPregnancyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to the GetPregnancyByStatewicid operation. The wire name keeps this exact casing,
        ''' and because the message is literal XML, element names are case-sensitive on the service
        ''' side.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPregnancyByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPregnancyByStatewicid(ByVal stateWicId As String) As String
            ' A Nothing stateWicId is serialized as an absent or nil element, not as an empty
            ' string. What the service returns for it depends entirely on the service.
            Dim results() As Object = Me.Invoke("GetPregnancyByStatewicid", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult is the handle that EndGetPregnancyByStatewicid needs. The
        ''' asyncState passed in here is not sent to the service.
        ''' </summary>
        Public Function BeginGetPregnancyByStatewicid(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPregnancyByStatewicid", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginGetPregnancyByStatewicid. Passing an IAsyncResult
        ''' from a different operation makes EndInvoke throw, not return.
        ''' </summary>
        Public Function EndGetPregnancyByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so any number of these calls may be in flight at once.
        ''' </summary>
        Public Overloads Sub GetPregnancyByStatewicidAsync(ByVal stateWicId As String)
            Me.GetPregnancyByStatewicidAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The request is queued and the method returns before any network work finishes. The
        ''' outcome arrives only through GetPregnancyByStatewicidCompleted.
        ''' </summary>
        Public Overloads Sub GetPregnancyByStatewicidAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetPregnancyByStatewicidOperationCompleted Is Nothing) Then
                Me.GetPregnancyByStatewicidOperationCompleted = AddressOf Me.OnGetPregnancyByStatewicidOperationCompleted
            End If
            ' The delegate field was set just above on first use, so it is never Nothing at this
            ' point.
            Me.InvokeAsync("GetPregnancyByStatewicid", New Object() {stateWicId}, Me.GetPregnancyByStatewicidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If no handler is subscribed, a failed call is silently dropped here and never reported.
        ''' </summary>
        Private Sub OnGetPregnancyByStatewicidOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPregnancyByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPregnancyByStatewicidCompleted(Me, New GetPregnancyByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetPostpartumByStatewicid with the same literal, wrapped layout. Renaming the
        ''' .NET method without changing the SOAPAction and the Invoke name string would break the
        ''' link to the service operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPostpartumByStatewicid(ByVal stateWicId As String) As String
            ' Sends a single-element array holding stateWicId. The string in results(0) is
            ' whatever the service's response element held.
            Dim results() As Object = Me.Invoke("GetPostpartumByStatewicid", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the postpartum lookup. The callback may run on a thread-pool thread,
        ''' unlike the event-based Async form.
        ''' </summary>
        Public Function BeginGetPostpartumByStatewicid(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartumByStatewicid", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws here if the remote call failed. No partial string is returned.
        ''' </summary>
        Public Function EndGetPostpartumByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with no user state.
        ''' </summary>
        Public Overloads Sub GetPostpartumByStatewicidAsync(ByVal stateWicId As String)
            Me.GetPostpartumByStatewicidAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' A duplicate non-Nothing userState among pending calls on this proxy is rejected by the
        ''' base class before any request is sent.
        ''' </summary>
        Public Overloads Sub GetPostpartumByStatewicidAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetPostpartumByStatewicidOperationCompleted Is Nothing) Then
                Me.GetPostpartumByStatewicidOperationCompleted = AddressOf Me.OnGetPostpartumByStatewicidOperationCompleted
            End If
            ' The cached delegate routes the outcome to
            ' OnGetPostpartumByStatewicidOperationCompleted.
            Me.InvokeAsync("GetPostpartumByStatewicid", New Object() {stateWicId}, Me.GetPostpartumByStatewicidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the specific event-args only when there is someone to receive them.
        ''' </summary>
        Private Sub OnGetPostpartumByStatewicidOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPostpartumByStatewicidCompleted(Me, New GetPostpartumByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetOtherHouseHoldMembers. Each of the three arguments becomes a child element
        ''' of the wrapper, in signature order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOtherHouseHoldMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetOtherHouseHoldMembers(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean) As String
            ' For example, GetOtherHouseHoldMembers("S1", "H1", True) sends {"S1", "H1", True}.
            ' The Boolean goes out as an XML boolean, and swapping the order of the first two
            ' strings would silently change the query, because both are strings.
            Dim results() As Object = Me.Invoke("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries the same three values in the same order as the synchronous call, followed by the
        ''' callback and asyncState.
        ''' </summary>
        Public Function BeginGetOtherHouseHoldMembers(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string for the matching Begin call, or rethrows its failure.
        ''' </summary>
        Public Function EndGetOtherHouseHoldMembers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shortcut overload that leaves userState as Nothing.
        ''' </summary>
        Public Overloads Sub GetOtherHouseHoldMembersAsync(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean)
            Me.GetOtherHouseHoldMembersAsync(stateWicId, householdId, incompleteCertificationOnly, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each call shares the one cached completion delegate on this instance. Results are told
        ''' apart only by the userState each caller supplied.
        ''' </summary>
        Public Overloads Sub GetOtherHouseHoldMembersAsync(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean, ByVal userState As Object)
            If (Me.GetOtherHouseHoldMembersOperationCompleted Is Nothing) Then
                Me.GetOtherHouseHoldMembersOperationCompleted = AddressOf Me.OnGetOtherHouseHoldMembersOperationCompleted
            End If
            ' The array here must stay in step with the synchronous signature if parameters are
            ' ever added or reordered.
            Me.InvokeAsync("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly}, Me.GetOtherHouseHoldMembersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOtherHouseHoldMembersCompleted with the untouched Results, Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Private Sub OnGetOtherHouseHoldMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherHouseHoldMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherHouseHoldMembersCompleted(Me, New GetOtherHouseHoldMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to the GetHouseholdHistorys operation. The spelling of the wire name must match
        ''' the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdHistorys", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdHistorys(ByVal householdId As String, ByVal changeType As String) As String
            ' Sends householdId and changeType as two string elements. When changeType is Nothing,
            ' that element is sent as absent or nil.
            Dim results() As Object = Me.Invoke("GetHouseholdHistorys", New Object() {householdId, changeType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the history query. Call EndGetHouseholdHistorys with the returned handle
        ''' to get the result.
        ''' </summary>
        Public Function BeginGetHouseholdHistorys(ByVal householdId As String, ByVal changeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdHistorys", New Object() {householdId, changeType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same single-string result layout as the other End methods.
        ''' </summary>
        Public Function EndGetHouseholdHistorys(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, which makes the call impossible to cancel individually.
        ''' </summary>
        Public Overloads Sub GetHouseholdHistorysAsync(ByVal householdId As String, ByVal changeType As String)
            Me.GetHouseholdHistorysAsync(householdId, changeType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the cached completion delegate on first use and then queues the request.
        ''' </summary>
        Public Overloads Sub GetHouseholdHistorysAsync(ByVal householdId As String, ByVal changeType As String, ByVal userState As Object)
            If (Me.GetHouseholdHistorysOperationCompleted Is Nothing) Then
                Me.GetHouseholdHistorysOperationCompleted = AddressOf Me.OnGetHouseholdHistorysOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdHistorys", New Object() {householdId, changeType}, Me.GetHouseholdHistorysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the history result to subscribers. Nothing happens when no handler is attached.
        ''' </summary>
        Private Sub OnGetHouseholdHistorysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdHistorysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdHistorysCompleted(Me, New GetHouseholdHistorysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetCertificationSummaryListItems with the same compression extension and
        ''' literal, wrapped layout.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationSummaryListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCertificationSummaryListItems(ByVal stateWicId As String) As String
            ' One-argument request. The list comes back as a single string in results(0), not as
            ' an array.
            Dim results() As Object = Me.Invoke("GetCertificationSummaryListItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the summary request without blocking the caller.
        ''' </summary>
        Public Function BeginGetCertificationSummaryListItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationSummaryListItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any service fault from the Begin call is raised here.
        ''' </summary>
        Public Function EndGetCertificationSummaryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetCertificationSummaryListItemsAsync(ByVal stateWicId As String)
            Me.GetCertificationSummaryListItemsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The result arrives through GetCertificationSummaryListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetCertificationSummaryListItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetCertificationSummaryListItemsOperationCompleted Is Nothing) Then
                Me.GetCertificationSummaryListItemsOperationCompleted = AddressOf Me.OnGetCertificationSummaryListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetCertificationSummaryListItems", New Object() {stateWicId}, Me.GetCertificationSummaryListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the summary event only when a handler exists when the response arrives.
        ''' </summary>
        Private Sub OnGetCertificationSummaryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationSummaryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationSummaryListItemsCompleted(Me, New GetCertificationSummaryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetHouseholdMembers, which is keyed by householdId, while several other
        ''' operations here are keyed by stateWicId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdMembers(ByVal householdId As String) As String
            ' Sends the household id and returns the service's string.
            Dim results() As Object = Me.Invoke("GetHouseholdMembers", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form. The asyncState comes back on the IAsyncResult for the caller's own use.
        ''' </summary>
        Public Function BeginGetHouseholdMembers(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdMembers", New Object() {householdId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns results(0) as a string.
        ''' </summary>
        Public Function EndGetHouseholdMembers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetHouseholdMembersAsync(ByVal householdId As String)
            Me.GetHouseholdMembersAsync(householdId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached completion delegate and queues the request.
        ''' </summary>
        Public Overloads Sub GetHouseholdMembersAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetHouseholdMembersOperationCompleted Is Nothing) Then
                Me.GetHouseholdMembersOperationCompleted = AddressOf Me.OnGetHouseholdMembersOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdMembers", New Object() {householdId}, Me.GetHouseholdMembersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when GetHouseholdMembersCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetHouseholdMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdMembersCompleted(Me, New GetHouseholdMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetParticipant, which takes a single stateWicId.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipant(ByVal stateWicId As String) As String
            ' A fault or transport failure throws here. On success the participant data comes back
            ' as one string.
            Dim results() As Object = Me.Invoke("GetParticipant", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the participant lookup.
        ''' </summary>
        Public Function BeginGetParticipant(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipant", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the participant request finishes, then returns its string or throws its
        ''' error.
        ''' </summary>
        Public Function EndGetParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetParticipantAsync(ByVal stateWicId As String)
            Me.GetParticipantAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState also lets CancelAsync stop this request. A cancelled call
        ''' reaches the handler with Cancelled set to True.
        ''' </summary>
        Public Overloads Sub GetParticipantAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetParticipantOperationCompleted Is Nothing) Then
                Me.GetParticipantOperationCompleted = AddressOf Me.OnGetParticipantOperationCompleted
            End If
            Me.InvokeAsync("GetParticipant", New Object() {stateWicId}, Me.GetParticipantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetParticipantCompleted with the outcome, when it has subscribers.
        ''' </summary>
        Private Sub OnGetParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantCompleted(Me, New GetParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to GetHouseholdChildren, keyed by householdId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdChildren", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdChildren(ByVal householdId As String) As String
            ' Single-argument request. Its string result is results(0).
            Dim results() As Object = Me.Invoke("GetHouseholdChildren", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the children lookup.
        ''' </summary>
        Public Function BeginGetHouseholdChildren(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdChildren", New Object() {householdId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the children string for the matching Begin call.
        ''' </summary>
        Public Function EndGetHouseholdChildren(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetHouseholdChildrenAsync(ByVal householdId As String)
            Me.GetHouseholdChildrenAsync(householdId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the cached completion delegate on first use, then queues the request.
        ''' </summary>
        Public Overloads Sub GetHouseholdChildrenAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetHouseholdChildrenOperationCompleted Is Nothing) Then
                Me.GetHouseholdChildrenOperationCompleted = AddressOf Me.OnGetHouseholdChildrenOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdChildren", New Object() {householdId}, Me.GetHouseholdChildrenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the children event only when a handler is subscribed.
        ''' </summary>
        Private Sub OnGetHouseholdChildrenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdChildrenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdChildrenCompleted(Me, New GetHouseholdChildrenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binds to SaveHousehold. The whole household is passed as one string argument, and the
        ''' service's reply is also one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function SaveHousehold(ByVal houseHold As String) As String
            ' Unlike the lookups above, this call sends data to be stored. If it throws, the
            ' caller cannot tell from here whether the service applied the save.
            Dim results() As Object = Me.Invoke("SaveHousehold", New Object() {houseHold})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the save. The outcome is known only after EndSaveHousehold returns or
        ''' throws.
        ''' </summary>
        Public Function BeginSaveHousehold(ByVal houseHold As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHousehold", New Object() {houseHold}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's reply to the save or rethrows its failure.
        ''' </summary>
        Public Function EndSaveHousehold(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub SaveHouseholdAsync(ByVal houseHold As String)
            Me.SaveHouseholdAsync(houseHold, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based save. It follows the same lazy-delegate pattern as the lookups.
        ''' </summary>
        Public Overloads Sub SaveHouseholdAsync(ByVal houseHold As String, ByVal userState As Object)
            If (Me.SaveHouseholdOperationCompleted Is Nothing) Then
                Me.SaveHouseholdOperationCompleted = AddressOf Me.OnSaveHouseholdOperationCompleted
            End If
            ' The outcome goes to whatever delegate SaveHouseholdOperationCompleted holds. That
            ' field is set to OnSaveHouseholdOperationCompleted on the first call from this
            ' instance.
            Me.InvokeAsync("SaveHousehold", New Object() {houseHold}, Me.SaveHouseholdOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
