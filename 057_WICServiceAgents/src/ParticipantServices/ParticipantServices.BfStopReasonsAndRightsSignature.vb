' Client-side SOAP proxy methods that call ten operations of a remote participant web service,
' each offered in three forms: a blocking call, a Begin/End pair, and an event-based Async call.
' Every form packs its arguments into an object array in the order the operation declares them and
' hands the array, with the operation name, to the inherited SoapHttpClientProtocol machinery,
' which builds a document-literal wrapped request from the method's attributes. The blocking and
' End methods unwrap the first element of the returned array as the result. The event-based forms
' share one lazily created callback delegate per operation, which turns the framework's completion
' arguments into a typed event for subscribers.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action URI and both namespaces must match the service contract exactly. Wrapped
        ''' means the arguments travel as child elements of one element named after the operation,
        ''' and Literal means they are serialized by XML schema rather than by SOAP encoding. The
        ''' CompressionSoapExtension attribute routes this call through that extension, as it does
        ''' for every operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsOrganizationInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Function IsOrganizationInUse(ByVal organizationId As Integer) As String
            ' Invoke looks up this method's SOAP metadata by the name passed, so the string must
            ' equal the method name exactly. The Integer is boxed into the array and sent as the
            ' organizationId element. A SOAP fault from the server surfaces here as a
            ' SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("IsOrganizationInUse", New Object() {organizationId})
            ' results(0) holds the return value, and later slots would hold out parameters, of
            ' which this operation has none. If the reply carries no value, the cast yields
            ' Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns a handle. The caller must pass that
        ''' handle to EndIsOrganizationInUse to get the answer, and the callback may run on a
        ''' different thread from the one that started the call.
        ''' </summary>
        Public Function BeginIsOrganizationInUse(ByVal organizationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsOrganizationInUse", New Object() {organizationId}, callback, asyncState)
        End Function
        
        Public Function EndIsOrganizationInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. It rethrows any transport or SOAP
            ' error from the asynchronous call, so those exceptions appear here and not in
            ' BeginIsOrganizationInUse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the completed event cannot tell this call apart from
        ''' others started the same way.
        ''' </summary>
        Public Overloads Sub IsOrganizationInUseAsync(ByVal organizationId As Integer)
            Me.IsOrganizationInUseAsync(organizationId, Nothing)
        End Sub
        
        Public Overloads Sub IsOrganizationInUseAsync(ByVal organizationId As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and then kept in the field, so every
            ' later call for this operation reuses the same delegate instance.
            If (Me.IsOrganizationInUseOperationCompleted Is Nothing) Then
                Me.IsOrganizationInUseOperationCompleted = AddressOf Me.OnIsOrganizationInUseOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The stored delegate
            ' therefore runs on that context, such as the UI thread of a forms application, when
            ' the response or an error arrives. userState comes back unchanged and is also the key
            ' CancelAsync takes to cancel this call.
            Me.InvokeAsync("IsOrganizationInUse", New Object() {organizationId}, Me.IsOrganizationInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsOrganizationInUseOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed to the completed event, the outcome, including any
            ' error, is dropped without notice. A handler must therefore be attached before the
            ' call finishes.
            If (Not (Me.IsOrganizationInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array together with the error,
                ' the cancellation flag and the user state. A handler should therefore check Error
                ' and Cancelled before it reads a result.
                RaiseEvent IsOrganizationInUseCompleted(Me, New IsOrganizationInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations; only the operation name in the action URI differs.
        ''' That name must agree with the string passed to Invoke below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteIncompleteCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Function DeleteIncompleteCert(ByVal stateWicId As String) As String
            ' stateWicId is sent as a single string element, and the reply string is returned to
            ' the caller as it arrives, with no parsing on this side.
            Dim results() As Object = Me.Invoke("DeleteIncompleteCert", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair this with EndDeleteIncompleteCert; skipping the End call leaves the result and any
        ''' error unobserved.
        ''' </summary>
        Public Function BeginDeleteIncompleteCert(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteIncompleteCert", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndDeleteIncompleteCert(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors raised while the call ran, including SOAP faults, are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteIncompleteCertAsync(ByVal stateWicId As String)
            Me.DeleteIncompleteCertAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteIncompleteCertAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' This delegate is cached separately from the other operations' delegates, so the
            ' completions of different operations never share a handler.
            If (Me.DeleteIncompleteCertOperationCompleted Is Nothing) Then
                Me.DeleteIncompleteCertOperationCompleted = AddressOf Me.OnDeleteIncompleteCertOperationCompleted
            End If
            ' Several calls may be in flight at once. Each completion raises the same event, and
            ' only the userState passed here distinguishes them.
            Me.InvokeAsync("DeleteIncompleteCert", New Object() {stateWicId}, Me.DeleteIncompleteCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteIncompleteCertOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed delete goes unreported, because the error travels only
            ' inside the event arguments.
            If (Not (Me.DeleteIncompleteCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteIncompleteCertCompleted(Me, New DeleteIncompleteCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns nothing, so every form of it below has no result to unwrap.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteChildBfStopReason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Sub DeleteChildBfStopReason(ByVal childBfStopReason As String)
            ' The result array from Invoke is ignored because there is no return value. Only
            ' exceptions from the call reach the caller.
            Me.Invoke("DeleteChildBfStopReason", New Object() {childBfStopReason})
        End Sub
        
        Public Function BeginDeleteChildBfStopReason(ByVal childBfStopReason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires once the server has answered or the call has failed;
            ' EndDeleteChildBfStopReason must still be called to learn which.
            Return Me.BeginInvoke("DeleteChildBfStopReason", New Object() {childBfStopReason}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteChildBfStopReason(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still required to finish the call and surface any error, even though no
            ' value comes back.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteChildBfStopReasonAsync(ByVal childBfStopReason As String)
            Me.DeleteChildBfStopReasonAsync(childBfStopReason, Nothing)
        End Sub
        
        Public Overloads Sub DeleteChildBfStopReasonAsync(ByVal childBfStopReason As String, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate, reused by every later call of
            ' this operation.
            If (Me.DeleteChildBfStopReasonOperationCompleted Is Nothing) Then
                Me.DeleteChildBfStopReasonOperationCompleted = AddressOf Me.OnDeleteChildBfStopReasonOperationCompleted
            End If
            ' Unlike the value-returning operations, completion here carries only error,
            ' cancellation and user state.
            Me.InvokeAsync("DeleteChildBfStopReason", New Object() {childBfStopReason}, Me.DeleteChildBfStopReasonOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteChildBfStopReasonOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteChildBfStopReasonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A void operation has no result to carry, so the plain AsyncCompletedEventArgs
                ' from System.ComponentModel is used instead of a typed class.
                RaiseEvent DeleteChildBfStopReasonCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two concatenated literals only to fit the line; the
        ''' joined text must still equal the namespace plus the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePostpartumInfantBfStopR"& _ 
            "eason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Sub DeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As String)
            ' The argument goes out as a string element named postpartumInfantBfStopReason. Like
            ' the child variant, this call returns nothing and reports failure only by throwing.
            Me.Invoke("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason})
        End Sub
        
        Public Function BeginDeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason}, callback, asyncState)
        End Function
        
        Public Sub EndDeletePostpartumInfantBfStopReason(ByVal asyncResult As System.IAsyncResult)
            ' Completes the asynchronous delete and rethrows any error it hit.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeletePostpartumInfantBfStopReasonAsync(ByVal postpartumInfantBfStopReason As String)
            Me.DeletePostpartumInfantBfStopReasonAsync(postpartumInfantBfStopReason, Nothing)
        End Sub
        
        Public Overloads Sub DeletePostpartumInfantBfStopReasonAsync(ByVal postpartumInfantBfStopReason As String, ByVal userState As Object)
            ' Each operation keeps its own cached delegate, so this check only affects the
            ' postpartum delete path.
            If (Me.DeletePostpartumInfantBfStopReasonOperationCompleted Is Nothing) Then
                Me.DeletePostpartumInfantBfStopReasonOperationCompleted = AddressOf Me.OnDeletePostpartumInfantBfStopReasonOperationCompleted
            End If
            Me.InvokeAsync("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason}, Me.DeletePostpartumInfantBfStopReasonOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePostpartumInfantBfStopReasonOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletePostpartumInfantBfStopReasonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the child delete, no result is passed on; a handler learns success only
                ' from Error being Nothing and Cancelled being False.
                RaiseEvent DeletePostpartumInfantBfStopReasonCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The string-returning read operation for child stop reasons uses the same
        ''' document-literal wrapped binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetChildBfStopReasons", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Function GetChildBfStopReasons(ByVal stateWicId As String) As String
            ' The service is addressed by stateWicId, and the whole reply comes back as one
            ' string, so any structure inside it must be interpreted by the caller.
            Dim results() As Object = Me.Invoke("GetChildBfStopReasons", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetChildBfStopReasons(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must match the one used by the blocking form, or the server would
            ' receive a different request.
            Return Me.BeginInvoke("GetChildBfStopReasons", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetChildBfStopReasons(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The first slot of the EndInvoke result array is the returned string; a missing value
            ' casts to Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetChildBfStopReasonsAsync(ByVal stateWicId As String)
            Me.GetChildBfStopReasonsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetChildBfStopReasonsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' First use creates the delegate; later calls skip this branch.
            If (Me.GetChildBfStopReasonsOperationCompleted Is Nothing) Then
                Me.GetChildBfStopReasonsOperationCompleted = AddressOf Me.OnGetChildBfStopReasonsOperationCompleted
            End If
            ' The reply is delivered through GetChildBfStopReasonsCompleted on the captured
            ' context.
            Me.InvokeAsync("GetChildBfStopReasons", New Object() {stateWicId}, Me.GetChildBfStopReasonsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChildBfStopReasonsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChildBfStopReasonsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on as received, so a faulted call still raises the event, with
                ' Error set.
                RaiseEvent GetChildBfStopReasonsCompleted(Me, New GetChildBfStopReasonsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes two identifiers instead of one; otherwise the attributes follow the
        ''' shared pattern.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingTerminationNotice", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Function GetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer) As String
            ' The two Integers are placed in declared order, CertificationID first. Invoke maps
            ' array positions to the method's parameters, so swapping them would send each value
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must use the same argument order as the blocking form.
            Return Me.BeginInvoke("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID}, callback, asyncState)
        End Function
        
        Public Function EndGetPendingTerminationNotice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the notice string exactly as the service produced it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPendingTerminationNoticeAsync(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer)
            ' This overload forwards both identifiers unchanged and supplies Nothing as the user
            ' state.
            Me.GetPendingTerminationNoticeAsync(CertificationID, PendingCertificationID, Nothing)
        End Sub
        
        Public Overloads Sub GetPendingTerminationNoticeAsync(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer, ByVal userState As Object)
            If (Me.GetPendingTerminationNoticeOperationCompleted Is Nothing) Then
                Me.GetPendingTerminationNoticeOperationCompleted = AddressOf Me.OnGetPendingTerminationNoticeOperationCompleted
            End If
            ' Same ordering rule as the blocking call: CertificationID, then
            ' PendingCertificationID.
            Me.InvokeAsync("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID}, Me.GetPendingTerminationNoticeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPendingTerminationNoticeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingTerminationNoticeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the result for GetPendingTerminationNoticeCompleted
                ' subscribers.
                RaiseEvent GetPendingTerminationNoticeCompleted(Me, New GetPendingTerminationNoticeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here CompressionSoapExtension is listed before the SOAP method attribute, but the order
        ''' of attributes in the list has no effect; both apply as they do elsewhere. The action URI
        ''' is again split across two literals.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForCurrentHouseholdRights"& _ 
            "Signature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function CheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String) As String
            ' The household check is keyed by stateWicId, and its answer is a string rather than a
            ' Boolean, so the caller decides what the text means.
            Dim results() As Object = Me.Invoke("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired on the same proxy instance, since the handle is tied to
            ' this client.
            Return Me.BeginInvoke("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndCheckForCurrentHouseholdRightsSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the other End methods, this is where faults from the asynchronous call become
            ' exceptions.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckForCurrentHouseholdRightsSignatureAsync(ByVal stateWicId As String)
            Me.CheckForCurrentHouseholdRightsSignatureAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub CheckForCurrentHouseholdRightsSignatureAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The same lazy-delegate rule applies, so the first Async call pays the allocation and
            ' later ones reuse it.
            If (Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted Is Nothing) Then
                Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted = AddressOf Me.OnCheckForCurrentHouseholdRightsSignatureOperationCompleted
            End If
            ' The completion is marshalled to the context that was current when this method ran.
            Me.InvokeAsync("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId}, Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForCurrentHouseholdRightsSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForCurrentHouseholdRightsSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments hold the result array; reading the result of a failed
                ' call is not meaningful, so check Error first.
                RaiseEvent CheckForCurrentHouseholdRightsSignatureCompleted(Me, New CheckForCurrentHouseholdRightsSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRightsSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Overloads Function SaveRightsSignature(ByVal certificationId As Integer, ByVal signature As String) As String
            ' The array order certificationId, signature must follow the parameter order.
            Dim results() As Object = Me.Invoke("SaveRightsSignature", New Object() {certificationId, signature})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveRightsSignature(ByVal certificationId As Integer, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same two values in the same order.
            Return Me.BeginInvoke("SaveRightsSignature", New Object() {certificationId, signature}, callback, asyncState)
        End Function
        
        Public Function EndSaveRightsSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The server's reply string is returned to the caller as received.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveRightsSignatureAsync(ByVal certificationId As Integer, ByVal signature As String)
            Me.SaveRightsSignatureAsync(certificationId, signature, Nothing)
        End Sub
        
        Public Overloads Sub SaveRightsSignatureAsync(ByVal certificationId As Integer, ByVal signature As String, ByVal userState As Object)
            ' Cached completion delegate for saves, created once per proxy instance.
            If (Me.SaveRightsSignatureOperationCompleted Is Nothing) Then
                Me.SaveRightsSignatureOperationCompleted = AddressOf Me.OnSaveRightsSignatureOperationCompleted
            End If
            ' Several saves may be pending at once; give each a distinct userState so handlers can
            ' tell which certification finished.
            Me.InvokeAsync("SaveRightsSignature", New Object() {certificationId, signature}, Me.SaveRightsSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRightsSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRightsSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Save results reach subscribers only through this event; without a handler the
                ' outcome, including any error, is lost.
                RaiseEvent SaveRightsSignatureCompleted(Me, New SaveRightsSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest operation here, with five parameters, shares the same binding, with the
        ''' extension attribute listed first.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadUnduplicatedReportedPartici"& _ 
            "pantData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function LoadUnduplicatedReportedParticipantData(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String) As String
            ' All five values are sent positionally: ReportBy as an Integer, then ReportingCYM,
            ' GranteeIDs, AgencyIDs and ClinicIDs as strings. Reordering the array would mislabel
            ' them on the wire.
            Dim results() As Object = Me.Invoke("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadUnduplicatedReportedParticipantData(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must carry exactly the same five values in the same order as the
            ' blocking call.
            Return Me.BeginInvoke("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs}, callback, asyncState)
        End Function
        
        Public Function EndLoadUnduplicatedReportedParticipantData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The whole reply is a single string; no typed result is built from it on this side.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadUnduplicatedReportedParticipantDataAsync(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String)
            ' This overload forwards all five arguments and adds Nothing as the user state.
            Me.LoadUnduplicatedReportedParticipantDataAsync(ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs, Nothing)
        End Sub
        
        Public Overloads Sub LoadUnduplicatedReportedParticipantDataAsync(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String, ByVal userState As Object)
            If (Me.LoadUnduplicatedReportedParticipantDataOperationCompleted Is Nothing) Then
                Me.LoadUnduplicatedReportedParticipantDataOperationCompleted = AddressOf Me.OnLoadUnduplicatedReportedParticipantDataOperationCompleted
            End If
            ' The argument array is rebuilt on each call from the current parameter values.
            Me.InvokeAsync("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs}, Me.LoadUnduplicatedReportedParticipantDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadUnduplicatedReportedParticipantDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadUnduplicatedReportedParticipantDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the result array, error, cancellation flag and user state
                ' together.
                RaiseEvent LoadUnduplicatedReportedParticipantDataCompleted(Me, New LoadUnduplicatedReportedParticipantDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The address-label lookup is keyed by a household identifier sent as a string, not as an
        ''' Integer like the certification identifiers.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAddressLabelsForHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function GetAddressLabelsForHousehold(ByVal householdId As String) As String
            ' One string argument is sent, and a single string is returned.
            Dim results() As Object = Me.Invoke("GetAddressLabelsForHousehold", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAddressLabelsForHousehold(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Complete this with EndGetAddressLabelsForHousehold to receive the labels or the
            ' error.
            Return Me.BeginInvoke("GetAddressLabelsForHousehold", New Object() {householdId}, callback, asyncState)
        End Function
        
        Public Function EndGetAddressLabelsForHousehold(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the label text from the first result slot.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAddressLabelsForHouseholdAsync(ByVal householdId As String)
            Me.GetAddressLabelsForHouseholdAsync(householdId, Nothing)
        End Sub
        
        Public Overloads Sub GetAddressLabelsForHouseholdAsync(ByVal householdId As String, ByVal userState As Object)
            ' The last operation uses the same once-only delegate creation as all the others.
            If (Me.GetAddressLabelsForHouseholdOperationCompleted Is Nothing) Then
                Me.GetAddressLabelsForHouseholdOperationCompleted = AddressOf Me.OnGetAddressLabelsForHouseholdOperationCompleted
            End If
            ' The completion is raised on the caller's captured context.
            Me.InvokeAsync("GetAddressLabelsForHousehold", New Object() {householdId}, Me.GetAddressLabelsForHouseholdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressLabelsForHouseholdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAddressLabelsForHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with every operation here, the event is raised only when a handler is
                ' attached.
                RaiseEvent GetAddressLabelsForHouseholdCompleted(Me, New GetAddressLabelsForHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
