' Client-side SOAP proxy methods that call remote participant operations over HTTP, offered three
' ways: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based call through InvokeAsync that reports through a Completed event. Each style names
' the remote operation by a string that the base SoapHttpClientProtocol matches to the synchronous
' method of that name, so that method's attributes shape the request for all three styles.
' Arguments go out as a positional Object array, and the reply's first element is the return
' value. The event-based path keeps a callback field per operation, created on first use.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetFoodCateGoriesAsync(ByVal ageCategoryId As Integer, ByVal userState As Object)
            ' The callback field is created only on the first event-based call and then reused, so
            ' repeated calls do not allocate a new delegate each time; if it were never set,
            ' InvokeAsync would have no completion routine and the Completed event would never be
            ' raised.
            If (Me.GetFoodCateGoriesOperationCompleted Is Nothing) Then
                Me.GetFoodCateGoriesOperationCompleted = AddressOf Me.OnGetFoodCateGoriesOperationCompleted
            End If
            ' The single Integer is boxed into the argument array; the framework serializes it
            ' under the parameter name of the method it finds by the name string. The call returns
            ' at once, and completion later reaches the handler below through the callback field,
            ' carrying userState so a caller can tell concurrent requests apart.
            Me.InvokeAsync("GetFoodCateGories", New Object() {ageCategoryId}, Me.GetFoodCateGoriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an InvokeAsync call for this operation finishes, whether it succeeded, faulted
        ''' or was cancelled. It adapts the framework's generic completion data into the
        ''' operation-specific event arguments.
        ''' </summary>
        Private Sub OnGetFoodCateGoriesOperationCompleted(ByVal arg As Object)
            ' GetFoodCateGoriesCompletedEvent is the backing field VB creates for the event, and
            ' it is Nothing while no handler is attached. Skipping the work in that case avoids
            ' the cast and the allocation of event arguments that nobody would read.
            If (Not (Me.GetFoodCateGoriesCompletedEvent) Is Nothing) Then
                ' The framework always hands this callback an InvokeCompletedEventArgs, so the
                ' cast is expected to succeed; any other type reaching here would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault or transport error is not thrown here; it travels in the Error
                ' value, and the Cancelled flag is carried alongside it, so handlers must check
                ' both before using Results.
                RaiseEvent GetFoodCateGoriesCompleted(Me, New GetFoodCateGoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveMember(ByVal member As String) As String
            ' Invoke blocks until the reply arrives and uses the string to locate this method's
            ' metadata, so the string must match the method name exactly. A SOAP fault from the
            ' server surfaces as an exception thrown from this line.
            Dim results() As Object = Me.Invoke("SaveMember", New Object() {member})
            ' results holds the return value first, followed by any out values; with Option Strict
            ' Off the CType still converts explicitly, and a missing or null return element yields
            ' Nothing rather than an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMember(ByVal member As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same SaveMember request without blocking; callback fires when it
            ' completes, and the returned IAsyncResult must later be passed to EndSaveMember to
            ' obtain the reply.
            Return Me.BeginInvoke("SaveMember", New Object() {member}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMember(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not yet finished and rethrows any fault or transport
            ' failure that occurred during the request, so errors from the Begin call appear here
            ' rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMemberAsync(ByVal member As String)
            ' Passing Nothing as userState means the Completed event cannot distinguish this call
            ' from other userState-less calls to the same operation.
            Me.SaveMemberAsync(member, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMemberAsync(ByVal member As String, ByVal userState As Object)
            ' Same first-use pattern as the food-category call: the shared SaveMember callback
            ' field is filled once and reused for later requests.
            If (Me.SaveMemberOperationCompleted Is Nothing) Then
                Me.SaveMemberOperationCompleted = AddressOf Me.OnSaveMemberOperationCompleted
            End If
            ' The member string is sent as-is; this proxy does no validation or formatting of it,
            ' so its content and shape are defined only by what the service expects.
            Me.InvokeAsync("SaveMember", New Object() {member}, Me.SaveMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMemberOperationCompleted(ByVal arg As Object)
            ' Checks the implicit backing field of SaveMemberCompleted so event arguments are
            ' built only when at least one handler is attached.
            If (Not (Me.SaveMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' sees exactly what the framework recorded for this call.
                RaiseEvent SaveMemberCompleted(Me, New SaveMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveMembers() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which gives length 0:
            ' the request carries no parameters, only the wrapper element for SaveMembers.
            Dim results() As Object = Me.Invoke("SaveMembers", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMembers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form also sends an empty argument array; passing any elements here
            ' would not match the parameterless method found under this name.
            Return Me.BeginInvoke("SaveMembers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMembers(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply from SaveMembers; calling it with an IAsyncResult from a
            ' different Begin method would not yield this operation's result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMembersAsync()
            ' Forwards to the userState overload with Nothing, which is how every single-argument
            ' async overload in this class behaves.
            Me.SaveMembersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMembersAsync(ByVal userState As Object)
            ' The SaveMembers callback field follows the same lazy setup as the other operations,
            ' so the first event-based call fixes which handler all later ones use.
            If (Me.SaveMembersOperationCompleted Is Nothing) Then
                Me.SaveMembersOperationCompleted = AddressOf Me.OnSaveMembersOperationCompleted
            End If
            ' Even with no arguments, the empty array is required because InvokeAsync expects a
            ' parameter array, not Nothing.
            Me.InvokeAsync("SaveMembers", New Object(-1) {}, Me.SaveMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMembersOperationCompleted(ByVal arg As Object)
            ' No handler attached means the finished call is dropped silently, including any error
            ' it carried.
            If (Not (Me.SaveMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMembersCompleted(Me, New SaveMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAnthropContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveAnthropContact(ByVal anthropContact As String) As String
            ' The anthropContact string is passed through unchanged as the single wrapped
            ' parameter; its shape is entirely up to the service.
            Dim results() As Object = Me.Invoke("SaveAnthropContact", New Object() {anthropContact})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAnthropContact(ByVal anthropContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order in the array must follow the synchronous method's parameter list,
            ' since the framework maps elements to parameters by position.
            Return Me.BeginInvoke("SaveAnthropContact", New Object() {anthropContact}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAnthropContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast takes the first reply element only; SaveAnthropContact defines no out
            ' parameters, so nothing else is expected in the array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAnthropContactAsync(ByVal anthropContact As String)
            Me.SaveAnthropContactAsync(anthropContact, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAnthropContactAsync(ByVal anthropContact As String, ByVal userState As Object)
            If (Me.SaveAnthropContactOperationCompleted Is Nothing) Then
                ' Once assigned, this field keeps pointing at the same handler for the life of the
                ' proxy instance.
                Me.SaveAnthropContactOperationCompleted = AddressOf Me.OnSaveAnthropContactOperationCompleted
            End If
            Me.InvokeAsync("SaveAnthropContact", New Object() {anthropContact}, Me.SaveAnthropContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAnthropContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAnthropContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors from a failed save reach callers only through this event's Error value on
                ' the event-based path.
                RaiseEvent SaveAnthropContactCompleted(Me, New SaveAnthropContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBloodwork", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveBloodwork(ByVal bloodwork As String) As String
            ' Blocking call for SaveBloodwork; like the other synchronous methods it ties up the
            ' calling thread for the full HTTP round trip and any timeout configured on the proxy.
            Dim results() As Object = Me.Invoke("SaveBloodwork", New Object() {bloodwork})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBloodwork(ByVal bloodwork As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBloodwork", New Object() {bloodwork}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBloodwork(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBloodworkAsync(ByVal bloodwork As String)
            ' Convenience overload that omits userState, leaving the completion event without a
            ' caller-supplied tag.
            Me.SaveBloodworkAsync(bloodwork, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBloodworkAsync(ByVal bloodwork As String, ByVal userState As Object)
            If (Me.SaveBloodworkOperationCompleted Is Nothing) Then
                ' Wires the SaveBloodwork completion handler on first use; later calls see a
                ' non-Nothing field and skip this step.
                Me.SaveBloodworkOperationCompleted = AddressOf Me.OnSaveBloodworkOperationCompleted
            End If
            Me.InvokeAsync("SaveBloodwork", New Object() {bloodwork}, Me.SaveBloodworkOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBloodworkOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBloodworkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the same four values the framework produced; they
                ' are created fresh for each completed call.
                RaiseEvent SaveBloodworkCompleted(Me, New SaveBloodworkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveImmunizationDose", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveImmunizationDose(ByVal immunizationDoseItem As String) As String
            ' Saving and deleting an immunization dose use separate remote operations but take the
            ' same immunizationDoseItem string, so the name string is what selects the action.
            Dim results() As Object = Me.Invoke("SaveImmunizationDose", New Object() {immunizationDoseItem})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveImmunizationDose(ByVal immunizationDoseItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form dispatches under the same "SaveImmunizationDose" name, so the
            ' extension and SOAP attributes on the synchronous method apply to this path too.
            Return Me.BeginInvoke("SaveImmunizationDose", New Object() {immunizationDoseItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveImmunizationDose(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveImmunizationDoseAsync(ByVal immunizationDoseItem As String)
            Me.SaveImmunizationDoseAsync(immunizationDoseItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveImmunizationDoseAsync(ByVal immunizationDoseItem As String, ByVal userState As Object)
            If (Me.SaveImmunizationDoseOperationCompleted Is Nothing) Then
                ' The callback field for SaveImmunizationDose is distinct from the one for
                ' DeleteImmunizationDose, so their completions never cross.
                Me.SaveImmunizationDoseOperationCompleted = AddressOf Me.OnSaveImmunizationDoseOperationCompleted
            End If
            Me.InvokeAsync("SaveImmunizationDose", New Object() {immunizationDoseItem}, Me.SaveImmunizationDoseOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveImmunizationDoseOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveImmunizationDoseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the completion path captured by InvokeAsync; a handler that updates UI
                ' state depends on that context having been current when the call started.
                RaiseEvent SaveImmunizationDoseCompleted(Me, New SaveImmunizationDoseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteImmunizationDose", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DeleteImmunizationDose(ByVal immunizationDoseItem As String) As String
            ' DeleteImmunizationDose returns a string as the other operations do; what that string
            ' holds is determined by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("DeleteImmunizationDose", New Object() {immunizationDoseItem})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteImmunizationDose(ByVal immunizationDoseItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteImmunizationDose", New Object() {immunizationDoseItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteImmunizationDose(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any exception from the delete request is rethrown here, so callers of the Begin/End
            ' pair must wrap this call rather than the Begin call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteImmunizationDoseAsync(ByVal immunizationDoseItem As String)
            Me.DeleteImmunizationDoseAsync(immunizationDoseItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteImmunizationDoseAsync(ByVal immunizationDoseItem As String, ByVal userState As Object)
            If (Me.DeleteImmunizationDoseOperationCompleted Is Nothing) Then
                ' Wires the delete completion handler on first use.
                Me.DeleteImmunizationDoseOperationCompleted = AddressOf Me.OnDeleteImmunizationDoseOperationCompleted
            End If
            Me.InvokeAsync("DeleteImmunizationDose", New Object() {immunizationDoseItem}, Me.DeleteImmunizationDoseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteImmunizationDoseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteImmunizationDoseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires only after the remote delete has finished or failed; the proxy
                ' does not retry or roll back anything.
                RaiseEvent DeleteImmunizationDoseCompleted(Me, New DeleteImmunizationDoseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEducationContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveEducationContact(ByVal educationContact As String, ByVal typeCode As String) As String
            ' This operation has two wrapped parameters, and the array order educationContact then
            ' typeCode must match the method signature; swapping them would send each value under
            ' the other parameter's element name.
            Dim results() As Object = Me.Invoke("SaveEducationContact", New Object() {educationContact, typeCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEducationContact(ByVal educationContact As String, ByVal typeCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous begin form repeats the same two-element order, so any change to the
            ' parameter list must be made consistently in all methods for this operation.
            Return Me.BeginInvoke("SaveEducationContact", New Object() {educationContact, typeCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEducationContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEducationContactAsync(ByVal educationContact As String, ByVal typeCode As String)
            ' The three-argument overload is reached with userState set to Nothing while both data
            ' arguments are kept in order.
            Me.SaveEducationContactAsync(educationContact, typeCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEducationContactAsync(ByVal educationContact As String, ByVal typeCode As String, ByVal userState As Object)
            If (Me.SaveEducationContactOperationCompleted Is Nothing) Then
                Me.SaveEducationContactOperationCompleted = AddressOf Me.OnSaveEducationContactOperationCompleted
            End If
            ' Both strings are packed in signature order before dispatch, exactly as in the
            ' synchronous call.
            Me.InvokeAsync("SaveEducationContact", New Object() {educationContact, typeCode}, Me.SaveEducationContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEducationContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEducationContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEducationContactCompleted(Me, New SaveEducationContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEducationContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DeleteEducationContact(ByVal educationContact As String) As String
            ' Unlike the save operation, DeleteEducationContact takes only the contact string,
            ' with no type code.
            Dim results() As Object = Me.Invoke("DeleteEducationContact", New Object() {educationContact})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteEducationContact(ByVal educationContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteEducationContact", New Object() {educationContact}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteEducationContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationContactAsync(ByVal educationContact As String)
            ' Forwards to the userState overload with Nothing.
            Me.DeleteEducationContactAsync(educationContact, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationContactAsync(ByVal educationContact As String, ByVal userState As Object)
            If (Me.DeleteEducationContactOperationCompleted Is Nothing) Then
                Me.DeleteEducationContactOperationCompleted = AddressOf Me.OnDeleteEducationContactOperationCompleted
            End If
            Me.InvokeAsync("DeleteEducationContact", New Object() {educationContact}, Me.DeleteEducationContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEducationContactOperationCompleted(ByVal arg As Object)
            ' The guard reads the implicit backing field of DeleteEducationContactCompleted so no
            ' event arguments are built when no handler is listening.
            If (Not (Me.DeleteEducationContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteEducationContactCompleted(Me, New DeleteEducationContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePeerCounselorReferral", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SavePeerCounselorReferral(ByVal PeerCounselorReferral As String) As String
            ' The parameter name PeerCounselorReferral, with its capital first letter, is what the
            ' wrapped request element is named after, so renaming it changes the request the
            ' service receives.
            Dim results() As Object = Me.Invoke("SavePeerCounselorReferral", New Object() {PeerCounselorReferral})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerCounselorReferral(ByVal PeerCounselorReferral As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavePeerCounselorReferral", New Object() {PeerCounselorReferral}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerCounselorReferral(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String)
            ' Convenience overload; the referral string is forwarded unchanged with userState set
            ' to Nothing.
            Me.SavePeerCounselorReferralAsync(PeerCounselorReferral, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String, ByVal userState As Object)
            If (Me.SavePeerCounselorReferralOperationCompleted Is Nothing) Then
                Me.SavePeerCounselorReferralOperationCompleted = AddressOf Me.OnSavePeerCounselorReferralOperationCompleted
            End If
            ' Dispatches the save asynchronously; completion runs
            ' OnSavePeerCounselorReferralOperationCompleted through the shared callback field.
            Me.InvokeAsync("SavePeerCounselorReferral", New Object() {PeerCounselorReferral}, Me.SavePeerCounselorReferralOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerCounselorReferralOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePeerCounselorReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePeerCounselorReferralCompleted(Me, New SavePeerCounselorReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPeerCounselorReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPeerCounselorReferrals(ByVal stateWicId As String) As String
            ' Retrieval also returns a single string, so callers must interpret the reply
            ' themselves; an empty or Nothing stateWicId is sent as-is without any check here.
            Dim results() As Object = Me.Invoke("GetPeerCounselorReferrals", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerCounselorReferrals(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPeerCounselorReferrals", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerCounselorReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the retrieval request and returns the first reply element as
            ' the referral result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralsAsync(ByVal stateWicId As String)
            Me.GetPeerCounselorReferralsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Wires the retrieval completion handler on first use.
            If (Me.GetPeerCounselorReferralsOperationCompleted Is Nothing) Then
                Me.GetPeerCounselorReferralsOperationCompleted = AddressOf Me.OnGetPeerCounselorReferralsOperationCompleted
            End If
            Me.InvokeAsync("GetPeerCounselorReferrals", New Object() {stateWicId}, Me.GetPeerCounselorReferralsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPeerCounselorReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPeerCounselorReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Consumers read the retrieved string from the event arguments after checking
                ' Error and Cancelled, since a failed call carries no usable result.
                RaiseEvent GetPeerCounselorReferralsCompleted(Me, New GetPeerCounselorReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePeerCounselorReferral", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DeletePeerCounselorReferral(ByVal PeerCounselorReferral As String) As String
            ' Delete counterpart to SavePeerCounselorReferral; it takes the same kind of referral
            ' string and the remote operation is selected only by the name string.
            Dim results() As Object = Me.Invoke("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletePeerCounselorReferral(ByVal PeerCounselorReferral As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletePeerCounselorReferral(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the delete request if it is still running and surfaces any error thrown
            ' during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeletePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String)
            ' Forwards to the userState overload with Nothing as the tag.
            Me.DeletePeerCounselorReferralAsync(PeerCounselorReferral, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String, ByVal userState As Object)
            If (Me.DeletePeerCounselorReferralOperationCompleted Is Nothing) Then
                ' Assigns the delete completion callback once, like the other operations, so later
                ' event-based deletes reuse it.
                Me.DeletePeerCounselorReferralOperationCompleted = AddressOf Me.OnDeletePeerCounselorReferralOperationCompleted
            End If
            ' Dispatches the delete asynchronously and returns immediately; the outcome is
            ' reported only through the completion callback stored in the field above.
            Me.InvokeAsync("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral}, Me.DeletePeerCounselorReferralOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
