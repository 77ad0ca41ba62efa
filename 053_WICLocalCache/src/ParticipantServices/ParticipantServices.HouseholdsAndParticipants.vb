' Client-side SOAP proxy calls to a participant and household web service, with each remote
' operation offered in up to three calling styles that all go through the SoapHttpClientProtocol
' base class. The synchronous form passes the operation name and an Object array of arguments to
' Invoke, then casts element 0 of the returned array to String. The Begin/End pair wraps
' BeginInvoke and EndInvoke for IAsyncResult callers. The Async overloads use InvokeAsync: a
' per-operation callback field is filled on first use with a delegate to a private handler, which
' wraps the base class's InvokeCompletedEventArgs in an operation-specific event-args object and
' raises a Completed event. Each operation name string must equal the name of the attributed
' synchronous method, because the base class reads the SOAP action, namespaces and parameter
' layout from that method's attributes; replies are returned as strings without any parsing here.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The call returns at once. The base class captures the caller's synchronization context
        ''' here and posts the completion through it, so GetPregnancyByStatewicidCompleted handlers
        ''' run on that context (a UI thread, for example) when one exists. userState is never sent
        ''' to the server; it comes back unchanged in the event args and lets the caller match each
        ''' completion to its call.
        ''' </summary>
        Public Overloads Sub GetPregnancyByStatewicidAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The delegate is built once and kept in the field, so later calls reuse the same
            ' callback instead of allocating a new one. Subscribers are checked when the call
            ' completes, not when it starts.
            If (Me.GetPregnancyByStatewicidOperationCompleted Is Nothing) Then
                Me.GetPregnancyByStatewicidOperationCompleted = AddressOf Me.OnGetPregnancyByStatewicidOperationCompleted
            End If
            ' InvokeAsync finds the SOAP metadata by this operation name, so the string must stay
            ' in step with the synchronous method's name. The single-element array matches the one
            ' stateWicId parameter.
            Me.InvokeAsync("GetPregnancyByStatewicid", New Object() {stateWicId}, Me.GetPregnancyByStatewicidOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled. A
        ''' failure is not thrown here; it travels in invokeArgs.Error to the event handlers.
        ''' </summary>
        Private Sub OnGetPregnancyByStatewicidOperationCompleted(ByVal arg As Object)
            ' GetPregnancyByStatewicidCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. Testing it for Nothing skips building the event args when no
            ' handler is attached, and the reply is then dropped.
            If (Not (Me.GetPregnancyByStatewicidCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs boxed as Object, so this cast
                ' only unboxes the reference.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded exactly as the base class
                ' reported them. When Error is set or Cancelled is True, Results carries no usable
                ' return value.
                RaiseEvent GetPregnancyByStatewicidCompleted(Me, New GetPregnancyByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetPostpartumByStatewicid. SoapDocumentMethodAttribute fixes the
        ''' SOAPAction value, the request and response namespaces and a document/literal wrapped
        ''' layout, so the arguments go out as child elements of one wrapper element named after the
        ''' operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPostpartumByStatewicid(ByVal stateWicId As String) As String
            ' Invoke blocks the calling thread until the reply arrives or the Timeout runs out,
            ' and a SOAP fault returned by the server is thrown from here as a SoapException.
            Dim results() As Object = Me.Invoke("GetPostpartumByStatewicid", New Object() {stateWicId})
            ' Element 0 of the results array is the web method's return value; any out parameters
            ' would follow it. This method has none, so only index 0 is read.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same call without blocking. The callback, if one is given, runs when the
        ''' reply is in, and asyncState comes back as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetPostpartumByStatewicid(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartumByStatewicid", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginGetPostpartumByStatewicid and call this once per
        ''' Begin. It waits if the call is still running, and errors from the exchange are thrown
        ''' here rather than from Begin.
        ''' </summary>
        Public Function EndGetPostpartumByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so completions of overlapping calls to this operation
        ''' cannot be told apart by UserState.
        ''' </summary>
        Public Overloads Sub GetPostpartumByStatewicidAsync(ByVal stateWicId As String)
            Me.GetPostpartumByStatewicidAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' The field is set only while it is Nothing, so the first call fixes the callback and
        ''' every later call reuses it.
        ''' </summary>
        Public Overloads Sub GetPostpartumByStatewicidAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetPostpartumByStatewicidOperationCompleted Is Nothing) Then
                Me.GetPostpartumByStatewicidOperationCompleted = AddressOf Me.OnGetPostpartumByStatewicidOperationCompleted
            End If
            Me.InvokeAsync("GetPostpartumByStatewicid", New Object() {stateWicId}, Me.GetPostpartumByStatewicidOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Invoked by the base class through the delegate in
        ''' GetPostpartumByStatewicidOperationCompleted; this code never calls it directly.
        ''' </summary>
        Private Sub OnGetPostpartumByStatewicidOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply, when there is one, sits at element 0 of invokeArgs.Results,
                ' the same place the synchronous path reads it from.
                RaiseEvent GetPostpartumByStatewicidCompleted(Me, New GetPostpartumByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends stateWicId, householdId and incompleteCertificationOnly to
        ''' GetOtherHouseHoldMembers. Every array built for this operation below must keep that
        ''' order, because the base class pairs array entries with the method's parameters by
        ''' position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOtherHouseHoldMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetOtherHouseHoldMembers(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean) As String
            ' For example, ("A1", "H7", True) becomes a wrapper element whose stateWicId,
            ' householdId and incompleteCertificationOnly children appear in that order, with the
            ' Boolean written as the XML text true.
            Dim results() As Object = Me.Invoke("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Builds the same three-element array as the synchronous form. A different order here
        ''' would still compile but would send the values under the wrong elements.
        ''' </summary>
        Public Function BeginGetOtherHouseHoldMembers(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke returns a results array shaped like the one from Invoke, so element 0 again
        ''' holds the String reply.
        ''' </summary>
        Public Function EndGetOtherHouseHoldMembers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Defaults userState to Nothing and forwards to the four-argument overload, so only one
        ''' place creates the callback delegate.
        ''' </summary>
        Public Overloads Sub GetOtherHouseHoldMembersAsync(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean)
            Me.GetOtherHouseHoldMembersAsync(stateWicId, householdId, incompleteCertificationOnly, Nothing)
        End Sub

        ''' <summary>
        ''' The three service arguments go into the request; userState stays local and comes back
        ''' only in GetOtherHouseHoldMembersCompleted.
        ''' </summary>
        Public Overloads Sub GetOtherHouseHoldMembersAsync(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean, ByVal userState As Object)
            If (Me.GetOtherHouseHoldMembersOperationCompleted Is Nothing) Then
                Me.GetOtherHouseHoldMembersOperationCompleted = AddressOf Me.OnGetOtherHouseHoldMembersOperationCompleted
            End If
            ' The array passed to InvokeAsync repeats the synchronous parameter order, so all
            ' three calling styles send the same request body.
            Me.InvokeAsync("GetOtherHouseHoldMembers", New Object() {stateWicId, householdId, incompleteCertificationOnly}, Me.GetOtherHouseHoldMembersOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherHouseHoldMembersOperationCompleted(ByVal arg As Object)
            ' The event args are built only when at least one handler is listening.
            If (Not (Me.GetOtherHouseHoldMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherHouseHoldMembersCompleted(Me, New GetOtherHouseHoldMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetHouseholdHistorys with householdId and changeType. Both are sent
        ''' as given; this code does no checking or filtering of either value.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdHistorys", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetHouseholdHistorys(ByVal householdId As String, ByVal changeType As String) As String
            ' The array order, householdId then changeType, mirrors the parameter list. For
            ' example, ("H7", "X") sends householdId H7 and changeType X.
            Dim results() As Object = Me.Invoke("GetHouseholdHistorys", New Object() {householdId, changeType})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The asynchronous counterpart uses the same two-element array, and its result must be
        ''' collected with EndGetHouseholdHistorys.
        ''' </summary>
        Public Function BeginGetHouseholdHistorys(ByVal householdId As String, ByVal changeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdHistorys", New Object() {householdId, changeType}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any exception from the remote call surfaces from this call, not from the Begin call that
        ''' started it.
        ''' </summary>
        Public Function EndGetHouseholdHistorys(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetHouseholdHistorysAsync(ByVal householdId As String, ByVal changeType As String)
            ' Passes Nothing as userState and forwards to the full overload.
            Me.GetHouseholdHistorysAsync(householdId, changeType, Nothing)
        End Sub

        Public Overloads Sub GetHouseholdHistorysAsync(ByVal householdId As String, ByVal changeType As String, ByVal userState As Object)
            ' The same one-time delegate set-up as the other operations; the field is specific to
            ' GetHouseholdHistorys, so each operation has its own callback.
            If (Me.GetHouseholdHistorysOperationCompleted Is Nothing) Then
                Me.GetHouseholdHistorysOperationCompleted = AddressOf Me.OnGetHouseholdHistorysOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdHistorys", New Object() {householdId, changeType}, Me.GetHouseholdHistorysOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base completion data into GetHouseholdHistorysCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetHouseholdHistorysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdHistorysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdHistorysCompleted(Me, New GetHouseholdHistorysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetCertificationSummaryListItems, keyed by stateWicId alone. The
        ''' server's reply is returned as one String without being interpreted.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationSummaryListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetCertificationSummaryListItems(ByVal stateWicId As String) As String
            ' The arguments are matched to the method's single parameter by position, so the array
            ' holds exactly one entry.
            Dim results() As Object = Me.Invoke("GetCertificationSummaryListItems", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of the same call; asyncState is kept only for the caller and is not
        ''' sent in the request.
        ''' </summary>
        Public Function BeginGetCertificationSummaryListItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationSummaryListItems", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Reads the String reply from element 0 after EndInvoke finishes the call started by
        ''' BeginGetCertificationSummaryListItems.
        ''' </summary>
        Public Function EndGetCertificationSummaryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetCertificationSummaryListItemsAsync(ByVal stateWicId As String)
            Me.GetCertificationSummaryListItemsAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' The first call stores the delegate in
        ''' GetCertificationSummaryListItemsOperationCompleted; later calls skip this step.
        ''' </summary>
        Public Overloads Sub GetCertificationSummaryListItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetCertificationSummaryListItemsOperationCompleted Is Nothing) Then
                Me.GetCertificationSummaryListItemsOperationCompleted = AddressOf Me.OnGetCertificationSummaryListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetCertificationSummaryListItems", New Object() {stateWicId}, Me.GetCertificationSummaryListItemsOperationCompleted, userState)
        End Sub

        Private Sub OnGetCertificationSummaryListItemsOperationCompleted(ByVal arg As Object)
            ' No handler means no event args are built and the reply is discarded.
            If (Not (Me.GetCertificationSummaryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationSummaryListItemsCompleted(Me, New GetCertificationSummaryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetHouseholdMembers, keyed by householdId rather than stateWicId.
        ''' The attribute order here differs from some neighbouring methods, which has no effect on
        ''' the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetHouseholdMembers(ByVal householdId As String) As String
            ' A single-element array for the single householdId parameter.
            Dim results() As Object = Me.Invoke("GetHouseholdMembers", New Object() {householdId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts GetHouseholdMembers without blocking; finish it with EndGetHouseholdMembers.
        ''' </summary>
        Public Function BeginGetHouseholdMembers(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdMembers", New Object() {householdId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the call started by BeginGetHouseholdMembers completes if it has not done
        ''' so already.
        ''' </summary>
        Public Function EndGetHouseholdMembers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetHouseholdMembersAsync(ByVal householdId As String)
            Me.GetHouseholdMembersAsync(householdId, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back in GetHouseholdMembersCompletedEventArgs, so callers with several
        ''' calls in flight can use it to match each reply.
        ''' </summary>
        Public Overloads Sub GetHouseholdMembersAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetHouseholdMembersOperationCompleted Is Nothing) Then
                Me.GetHouseholdMembersOperationCompleted = AddressOf Me.OnGetHouseholdMembersOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdMembers", New Object() {householdId}, Me.GetHouseholdMembersOperationCompleted, userState)
        End Sub

        Private Sub OnGetHouseholdMembersOperationCompleted(ByVal arg As Object)
            ' Same subscriber check as the other completion handlers.
            If (Not (Me.GetHouseholdMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdMembersCompleted(Me, New GetHouseholdMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetParticipant, keyed by stateWicId. The reply is returned as the
        ''' raw String from element 0 of the results.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetParticipant(ByVal stateWicId As String) As String
            ' Invoke throws on a SOAP fault or a transport error, so callers see an exception
            ' rather than an empty string.
            Dim results() As Object = Me.Invoke("GetParticipant", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; the callback runs when the GetParticipant reply is available.
        ''' </summary>
        Public Function BeginGetParticipant(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipant", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Retrieves the String reply and rethrows any error from the exchange.
        ''' </summary>
        Public Function EndGetParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetParticipantAsync(ByVal stateWicId As String)
            Me.GetParticipantAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily stores the OnGetParticipantOperationCompleted delegate, then queues the call
        ''' through InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetParticipantAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetParticipantOperationCompleted Is Nothing) Then
                Me.GetParticipantOperationCompleted = AddressOf Me.OnGetParticipantOperationCompleted
            End If
            Me.InvokeAsync("GetParticipant", New Object() {stateWicId}, Me.GetParticipantOperationCompleted, userState)
        End Sub

        Private Sub OnGetParticipantOperationCompleted(ByVal arg As Object)
            ' Raises GetParticipantCompleted only when a handler exists.
            If (Not (Me.GetParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantCompleted(Me, New GetParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetHouseholdChildren, keyed by householdId, with the same wrapped
        ''' document/literal layout as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdChildren", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetHouseholdChildren(ByVal householdId As String) As String
            ' The single householdId goes in the only slot of the argument array.
            Dim results() As Object = Me.Invoke("GetHouseholdChildren", New Object() {householdId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; pair it with EndGetHouseholdChildren.
        ''' </summary>
        Public Function BeginGetHouseholdChildren(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdChildren", New Object() {householdId}, callback, asyncState)
        End Function

        Public Function EndGetHouseholdChildren(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetHouseholdChildrenAsync(ByVal householdId As String)
            Me.GetHouseholdChildrenAsync(householdId, Nothing)
        End Sub

        ''' <summary>
        ''' The first call sets up GetHouseholdChildrenOperationCompleted, and the same delegate
        ''' serves every later call.
        ''' </summary>
        Public Overloads Sub GetHouseholdChildrenAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetHouseholdChildrenOperationCompleted Is Nothing) Then
                Me.GetHouseholdChildrenOperationCompleted = AddressOf Me.OnGetHouseholdChildrenOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdChildren", New Object() {householdId}, Me.GetHouseholdChildrenOperationCompleted, userState)
        End Sub

        Private Sub OnGetHouseholdChildrenOperationCompleted(ByVal arg As Object)
            ' Builds GetHouseholdChildrenCompletedEventArgs only for listeners.
            If (Not (Me.GetHouseholdChildrenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdChildrenCompleted(Me, New GetHouseholdChildrenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the houseHold string as the only argument to SaveHousehold and returns the
        ''' server's String reply. The proxy neither builds nor checks that string, so its format is
        ''' whatever the caller and the service agree on.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveHousehold(ByVal houseHold As String) As String
            ' If Invoke throws on a timeout, the caller cannot tell from here whether the server
            ' finished the save, so sending the same houseHold again may repeat the write.
            Dim results() As Object = Me.Invoke("SaveHousehold", New Object() {houseHold})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking save; the outcome, success or error, is known only after EndSaveHousehold.
        ''' </summary>
        Public Function BeginSaveHousehold(ByVal houseHold As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHousehold", New Object() {houseHold}, callback, asyncState)
        End Function

        Public Function EndSaveHousehold(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveHouseholdAsync(ByVal houseHold As String)
            Me.SaveHouseholdAsync(houseHold, Nothing)
        End Sub

        ''' <summary>
        ''' A failed save is reported only through Error in SaveHouseholdCompleted; with no handler
        ''' attached, the failure is not seen anywhere.
        ''' </summary>
        Public Overloads Sub SaveHouseholdAsync(ByVal houseHold As String, ByVal userState As Object)
            If (Me.SaveHouseholdOperationCompleted Is Nothing) Then
                Me.SaveHouseholdOperationCompleted = AddressOf Me.OnSaveHouseholdOperationCompleted
            End If
            Me.InvokeAsync("SaveHousehold", New Object() {houseHold}, Me.SaveHouseholdOperationCompleted, userState)
        End Sub

        Private Sub OnSaveHouseholdOperationCompleted(ByVal arg As Object)
            ' Same subscriber check as the other completion handlers, so an unobserved save result
            ' is discarded.
            If (Not (Me.SaveHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHouseholdCompleted(Me, New SaveHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the participant string to SaveParticipant and returns the server's String reply.
        ''' As with SaveHousehold, this code does not build or check the payload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveParticipant(ByVal participant As String) As String
            ' A SOAP fault from the save surfaces here as an exception thrown by Invoke.
            Dim results() As Object = Me.Invoke("SaveParticipant", New Object() {participant})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of the participant save.
        ''' </summary>
        Public Function BeginSaveParticipant(ByVal participant As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveParticipant", New Object() {participant}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the call started by BeginSaveParticipant; errors from the save are thrown
        ''' here.
        ''' </summary>
        Public Function EndSaveParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveParticipantAsync(ByVal participant As String)
            Me.SaveParticipantAsync(participant, Nothing)
        End Sub

        ''' <summary>
        ''' Errors reach the caller only through SaveParticipantCompleted, in its Error field.
        ''' </summary>
        Public Overloads Sub SaveParticipantAsync(ByVal participant As String, ByVal userState As Object)
            If (Me.SaveParticipantOperationCompleted Is Nothing) Then
                Me.SaveParticipantOperationCompleted = AddressOf Me.OnSaveParticipantOperationCompleted
            End If
            Me.InvokeAsync("SaveParticipant", New Object() {participant}, Me.SaveParticipantOperationCompleted, userState)
        End Sub

        Private Sub OnSaveParticipantOperationCompleted(ByVal arg As Object)
            ' Builds SaveParticipantCompletedEventArgs only when a handler is attached.
            If (Not (Me.SaveParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveParticipantCompleted(Me, New SaveParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetMemberIncomeContacts, keyed by stateWicId, returning the reply
        ''' as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberIncomeContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMemberIncomeContacts(ByVal stateWicId As String) As String
            ' One argument, sent positionally as the stateWicId element of the wrapped request.
            Dim results() As Object = Me.Invoke("GetMemberIncomeContacts", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; pair it with EndGetMemberIncomeContacts.
        ''' </summary>
        Public Function BeginGetMemberIncomeContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberIncomeContacts", New Object() {stateWicId}, callback, asyncState)
        End Function

        Public Function EndGetMemberIncomeContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetMemberIncomeContactsAsync(ByVal stateWicId As String)
            Me.GetMemberIncomeContactsAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up GetMemberIncomeContactsOperationCompleted once, then queues the call.
        ''' </summary>
        Public Overloads Sub GetMemberIncomeContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetMemberIncomeContactsOperationCompleted Is Nothing) Then
                Me.GetMemberIncomeContactsOperationCompleted = AddressOf Me.OnGetMemberIncomeContactsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberIncomeContacts", New Object() {stateWicId}, Me.GetMemberIncomeContactsOperationCompleted, userState)
        End Sub

        Private Sub OnGetMemberIncomeContactsOperationCompleted(ByVal arg As Object)
            ' Raises GetMemberIncomeContactsCompleted only when there are subscribers.
            If (Not (Me.GetMemberIncomeContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberIncomeContactsCompleted(Me, New GetMemberIncomeContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Synchronous call for GetIncomeContactByDate with stateWicId and screenDate. screenDate
        ''' goes into the argument array as a Date, so the SOAP serializer writes it as an XML
        ''' date-time value; this code does no formatting of its own.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIncomeContactByDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date) As String
            ' The order stateWicId then screenDate must match the parameter list, because the base
            ' class pairs array entries with parameters by position.
            Dim results() As Object = Me.Invoke("GetIncomeContactByDate", New Object() {stateWicId, screenDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts GetIncomeContactByDate without blocking, using the same two-element array. The
        ''' reply is later obtained by passing the returned IAsyncResult to EndInvoke, where element
        ''' 0 holds the String as in the synchronous form.
        ''' </summary>
        Public Function BeginGetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIncomeContactByDate", New Object() {stateWicId, screenDate}, callback, asyncState)
        End Function

    End Class

End Namespace
