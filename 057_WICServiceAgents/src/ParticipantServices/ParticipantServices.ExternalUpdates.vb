' Client proxy for the external-update operations of a participant SOAP web service: approving or
' rejecting a batch of external updates passed as XML text, checking whether the external system
' is available, and listing participants that lack an external ID for an agency and clinic. Each
' operation can be called three ways: a blocking call through Invoke, a Begin/End pair built on
' IAsyncResult, and an Async overload that reports back through a completion event. All three ways
' name the same web method by string and pass the arguments as an object array in parameter order.
' Each returns element 0 of the result array cast to String.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute sets the SOAP action and the document/literal wrapped style, so the
        ''' request is one element named after the method with UpdateDataXML as a child element. The
        ''' XML is sent as string content, not as nested markup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveApprovalExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SaveApprovalExternalUpdates(ByVal UpdateDataXML As String) As String
            ' Invoke finds the SOAP metadata by the method name passed here, so this string must
            ' match the declared function name exactly. The returned array holds the return value
            ' at index 0.
            Dim results() As Object = Me.Invoke("SaveApprovalExternalUpdates", New Object() {UpdateDataXML})
            ' If the response carries no value, results(0) is Nothing and CType returns Nothing
            ' rather than throwing.
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This returns at once. The caller must later pass the same IAsyncResult to
        ''' EndSaveApprovalExternalUpdates to get the result or any failure.
        ''' </summary>
        Public Function BeginSaveApprovalExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveApprovalExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the call finishes and rethrows any SOAP or transport exception
        ''' here, not in the Begin call.
        ''' </summary>
        Public Function EndSaveApprovalExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so a handler cannot tell overlapping calls
        ''' apart.
        ''' </summary>
        Public Overloads Sub SaveApprovalExternalUpdatesAsync(ByVal UpdateDataXML As String)
            Me.SaveApprovalExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveApprovalExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' The callback delegate is created on the first call only and then reused for every
            ' later call.
            If (Me.SaveApprovalExternalUpdatesOperationCompleted Is Nothing) Then
                Me.SaveApprovalExternalUpdatesOperationCompleted = AddressOf Me.OnSaveApprovalExternalUpdatesOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback runs there, for example on the UI thread of a forms application.
            Me.InvokeAsync("SaveApprovalExternalUpdates", New Object() {UpdateDataXML}, Me.SaveApprovalExternalUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveApprovalExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished call's result and any error are dropped
            ' without notice.
            If (Not (Me.SaveApprovalExternalUpdatesCompletedEvent) Is Nothing) Then
                ' Error is set when the call failed. Handlers should check Error and Cancelled
                ' before reading the result taken from Results.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveApprovalExternalUpdatesCompleted(Me, New SaveApprovalExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/RejectExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function RejectExternalUpdates(ByVal UpdateDataXML As String) As String
            ' This follows the same Invoke-by-name path as the approval call. Only the web method
            ' name differs, and the return is again element 0.
            Dim results() As Object = Me.Invoke("RejectExternalUpdates", New Object() {UpdateDataXML})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginRejectExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RejectExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        Public Function EndRejectExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        Public Overloads Sub RejectExternalUpdatesAsync(ByVal UpdateDataXML As String)
            Me.RejectExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        Public Overloads Sub RejectExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' This keeps its own cached delegate, separate from the approval path, so each
            ' operation raises only its own completion event.
            If (Me.RejectExternalUpdatesOperationCompleted Is Nothing) Then
                Me.RejectExternalUpdatesOperationCompleted = AddressOf Me.OnRejectExternalUpdatesOperationCompleted
            End If
            Me.InvokeAsync("RejectExternalUpdates", New Object() {UpdateDataXML}, Me.RejectExternalUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnRejectExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, the rejection outcome, including failures, is not
            ' reported.
            If (Not (Me.RejectExternalUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RejectExternalUpdatesCompleted(Me, New RejectExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsExternalSystemAvailable", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function IsExternalSystemAvailable() As String
            ' The web method takes no parameters, so New Object(-1) {} passes an array with zero
            ' elements.
            Dim results() As Object = Me.Invoke("IsExternalSystemAvailable", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginIsExternalSystemAvailable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsExternalSystemAvailable", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsExternalSystemAvailable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        Public Overloads Sub IsExternalSystemAvailableAsync()
            Me.IsExternalSystemAvailableAsync(Nothing)
        End Sub
        
        Public Overloads Sub IsExternalSystemAvailableAsync(ByVal userState As Object)
            If (Me.IsExternalSystemAvailableOperationCompleted Is Nothing) Then
                Me.IsExternalSystemAvailableOperationCompleted = AddressOf Me.OnIsExternalSystemAvailableOperationCompleted
            End If
            ' This passes the same empty argument array. The result arrives through
            ' IsExternalSystemAvailableCompleted as a String, not a Boolean.
            Me.InvokeAsync("IsExternalSystemAvailable", New Object(-1) {}, Me.IsExternalSystemAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsExternalSystemAvailableOperationCompleted(ByVal arg As Object)
            ' This applies the same no-subscriber rule as the other completion handlers.
            If (Not (Me.IsExternalSystemAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsExternalSystemAvailableCompleted(Me, New IsExternalSystemAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two lines with &amp;. The joined text must still match
        ''' the action the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CompileListOfParticipantsWithoutExter" & _
            "nalID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function CompileListOfParticipantsWithoutExternalID(ByVal AgencyID As String, ByVal ClinicID As String) As String
            ' AgencyID comes first and ClinicID second. The array order must match the declared
            ' parameter order, because the values are serialized by position.
            Dim results() As Object = Me.Invoke("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This uses the same two-element argument array as the blocking call. The IAsyncResult it
        ''' returns is what EndInvoke expects when the call is completed.
        ''' </summary>
        Public Function BeginCompileListOfParticipantsWithoutExternalID(ByVal AgencyID As String, ByVal ClinicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID}, callback, asyncState)
        End Function
    End Class
    
End Namespace
