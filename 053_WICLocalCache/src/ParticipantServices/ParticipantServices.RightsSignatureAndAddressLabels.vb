' Client calls to a participant SOAP service, offering most remote operations in three forms: a
' blocking call, a Begin/End pair built on IAsyncResult, and an event-based Async method whose
' result arrives through a Completed event. Each form passes the operation name and an argument
' array to the inherited SoapHttpClientProtocol, which serializes the request, posts it to the
' address in Url and returns the reply values as an object array whose first element is the string
' result. The Async methods share per-operation completion delegate fields, created on first use.
' They also share private handlers that turn the base class's InvokeCompletedEventArgs into a
' typed Completed event. An End method must receive the IAsyncResult from its own Begin call, and
' the shorter Async overloads forward Nothing as the user state.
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
        ''' The delete operation returns no value, so its event carries the plain completed
        ''' arguments with no Results array.
        ''' </summary>
        Private Sub OnDeletePostpartumInfantBfStopReasonOperationCompleted(ByVal arg As Object)
            ' Visual Basic backs each event with a hidden field named after the event with Event
            ' appended. That field stays Nothing until a handler is attached, so this test skips
            ' the cast and the allocation of event arguments when nobody listens.
            If (Not (Me.DeletePostpartumInfantBfStopReasonCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion callback an InvokeCompletedEventArgs typed as
                ' Object, and this cast restores that type. An argument of any other type would
                ' raise InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised for failed and cancelled calls as well as for successful
                ' ones, so a handler must check Error and Cancelled before assuming the delete
                ' took place.
                RaiseEvent DeletePostpartumInfantBfStopReasonCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and both namespaces have to match the service contract exactly. The host
        ''' part only names the namespace; requests go to the address held in the Url property.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetChildBfStopReasons", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetChildBfStopReasons(ByVal stateWicId As String) As String
            ' Invoke looks up the SOAP metadata by this method name, so the string must stay equal
            ' to the function's own name. Renaming one without the other makes the call fail at
            ' run time, not at compile time.
            Dim results() As Object = Me.Invoke("GetChildBfStopReasons", New Object() {stateWicId})
            ' results(0) holds the return value. With Option Strict Off this CType is a late
            ' conversion, and a null reply from the service comes back as Nothing, not as an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin returns at once. The callback runs when the reply arrives, and not necessarily on
        ''' the caller's thread.
        ''' </summary>
        Public Function BeginGetChildBfStopReasons(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns an IAsyncResult whose AsyncState property gives back the
            ' asyncState object passed here, so the callback can recover whatever context the
            ' caller attached.
            Return Me.BeginInvoke("GetChildBfStopReasons", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke must receive the IAsyncResult returned by the matching Begin call. Any fault
        ''' from the service is thrown here, not from the Begin call.
        ''' </summary>
        Public Function EndGetChildBfStopReasons(ByVal asyncResult As System.IAsyncResult) As String
            ' If the reply has not arrived yet, EndInvoke blocks until it does, so calling End
            ' straight after Begin makes the call behave like the synchronous form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means this call cannot be cancelled on its own through
        ''' CancelAsync, and overlapping calls cannot be told apart in the completed event.
        ''' </summary>
        Public Overloads Sub GetChildBfStopReasonsAsync(ByVal stateWicId As String)
            Me.GetChildBfStopReasonsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState lets CancelAsync(userState) cancel this call alone. The base
        ''' class rejects a userState that another pending call is still using, so each overlapping
        ''' call needs its own object.
        ''' </summary>
        Public Overloads Sub GetChildBfStopReasonsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The completion delegate is built on the first asynchronous call and reused by later
            ' ones, so every call of this operation completes through this one handler.
            If (Me.GetChildBfStopReasonsOperationCompleted Is Nothing) Then
                ' The stored delegate is what InvokeAsync receives as its SendOrPostCallback.
                ' Keeping one instance in a field means later calls do not build a new delegate
                ' each time.
                Me.GetChildBfStopReasonsOperationCompleted = AddressOf Me.OnGetChildBfStopReasonsOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context. When started from a
            ' Windows Forms thread, the completed event is raised back on that thread.
            Me.InvokeAsync("GetChildBfStopReasons", New Object() {stateWicId}, Me.GetChildBfStopReasonsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each GetChildBfStopReasonsAsync call, whether it succeeded, failed or was
        ''' cancelled, in the context that InvokeAsync captured when the call began.
        ''' </summary>
        Private Sub OnGetChildBfStopReasonsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result and any error the call produced are dropped. The
            ' asynchronous form reports failures only through the Error property of the event
            ' arguments, never by throwing to the caller.
            If (Not (Me.GetChildBfStopReasonsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed on unchanged; reading the string out of it is left
                ' to the event arguments class.
                RaiseEvent GetChildBfStopReasonsCompleted(Me, New GetChildBfStopReasonsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Every operation carries the CompressionSoapExtension attribute, which attaches that
        ''' extension to this method's messages only. A method added without the attribute is sent
        ''' without the extension.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingTerminationNotice", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer) As String
            ' With the wrapped literal style the parameter names become the XML element names
            ' inside the request. Renaming CertificationID or PendingCertificationID, even only
            ' its case, changes what the service receives. The array order must follow the
            ' parameter list.
            Dim results() As Object = Me.Invoke("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID})
            ' Example: for CertificationID 12 and PendingCertificationID 34, the array {12, 34}
            ' holds both integers boxed. The request carries them as elements of those names under
            ' a GetPendingTerminationNotice wrapper, and the single return value of the reply
            ' lands in results(0).
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke serializes against the metadata of the synchronous
        ''' GetPendingTerminationNotice method, so array positions are matched to that method's
        ''' parameters. Swapping the two integers here would send each value under the other's
        ''' element name.
        ''' </summary>
        Public Function BeginGetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID}, callback, asyncState)
        End Function
        
        Public Function EndGetPendingTerminationNotice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing as the state, so all calls started
        ''' this way go through the same completion path without anything to tell them apart.
        ''' </summary>
        Public Overloads Sub GetPendingTerminationNoticeAsync(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer)
            Me.GetPendingTerminationNoticeAsync(CertificationID, PendingCertificationID, Nothing)
        End Sub
        
        Public Overloads Sub GetPendingTerminationNoticeAsync(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer, ByVal userState As Object)
            If (Me.GetPendingTerminationNoticeOperationCompleted Is Nothing) Then
                Me.GetPendingTerminationNoticeOperationCompleted = AddressOf Me.OnGetPendingTerminationNoticeOperationCompleted
            End If
            ' InvokeAsync returns before the request finishes, and the notice string reaches the
            ' caller only through GetPendingTerminationNoticeCompleted, never as a return value.
            Me.InvokeAsync("GetPendingTerminationNotice", New Object() {CertificationID, PendingCertificationID}, Me.GetPendingTerminationNoticeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPendingTerminationNoticeOperationCompleted(ByVal arg As Object)
            ' A handler has to be attached before the reply arrives. One attached after a call has
            ' completed never sees that call's result.
            If (Not (Me.GetPendingTerminationNoticeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array. A handler should look
                ' at Error and Cancelled before trying to read a result from them.
                RaiseEvent GetPendingTerminationNoticeCompleted(Me, New GetPendingTerminationNoticeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two string pieces are joined with no separator, so the action name stays one
        ''' unbroken word. Keep it that way when rewrapping the line.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForCurrentHouseholdRightsSi"& _ 
            "gnature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String) As String
            ' A Nothing stateWicId is not rejected here; it goes into the array like any other
            ' value, and the service decides what a missing id means.
            Dim results() As Object = Me.Invoke("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId})
            ' The service's reply text is returned exactly as received, and any meaning it carries
            ' is for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin/End and the event-based Async form are separate ways to make the same call. An
        ''' IAsyncResult from this method is never seen by
        ''' CheckForCurrentHouseholdRightsSignatureCompleted handlers.
        ''' </summary>
        Public Function BeginCheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndCheckForCurrentHouseholdRightsSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckForCurrentHouseholdRightsSignatureAsync(ByVal stateWicId As String)
            Me.CheckForCurrentHouseholdRightsSignatureAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub CheckForCurrentHouseholdRightsSignatureAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The field is tested and assigned without a lock. If two threads make their first
            ' call at once, both may assign it, but each assignment points at the same handler, so
            ' either value works.
            If (Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted Is Nothing) Then
                Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted = AddressOf Me.OnCheckForCurrentHouseholdRightsSignatureOperationCompleted
            End If
            ' A single element, stateWicId, is sent inside a wrapper named after the operation in
            ' the request namespace given by the attribute.
            Me.InvokeAsync("CheckForCurrentHouseholdRightsSignature", New Object() {stateWicId}, Me.CheckForCurrentHouseholdRightsSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForCurrentHouseholdRightsSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForCurrentHouseholdRightsSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each operation has its own event-argument type, so a handler written for this
                ' event has a signature that fits only this operation's Completed event.
                RaiseEvent CheckForCurrentHouseholdRightsSignatureCompleted(Me, New CheckForCurrentHouseholdRightsSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' signature is a String placed in the SOAP body as element content, so characters such as
        ''' &lt; or &amp; are escaped by the XML serializer, not by this code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRightsSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRightsSignature(ByVal certificationId As Integer, ByVal signature As String) As String
            ' This is the only call here that writes data. It goes through the same Invoke path,
            ' so a failed save throws just as a failed lookup does.
            Dim results() As Object = Me.Invoke("SaveRightsSignature", New Object() {certificationId, signature})
            ' The outcome of the save comes back as a string. An exception from Invoke means a
            ' fault or a transport failure, while any other outcome is carried inside this text.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveRightsSignature(ByVal certificationId As Integer, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Calling BeginSaveRightsSignature and never calling EndSaveRightsSignature still
            ' sends the save. Only the reply and any fault go unread.
            Return Me.BeginInvoke("SaveRightsSignature", New Object() {certificationId, signature}, callback, asyncState)
        End Function
        
        Public Function EndSaveRightsSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveRightsSignatureAsync(ByVal certificationId As Integer, ByVal signature As String)
            Me.SaveRightsSignatureAsync(certificationId, signature, Nothing)
        End Sub
        
        Public Overloads Sub SaveRightsSignatureAsync(ByVal certificationId As Integer, ByVal signature As String, ByVal userState As Object)
            If (Me.SaveRightsSignatureOperationCompleted Is Nothing) Then
                Me.SaveRightsSignatureOperationCompleted = AddressOf Me.OnSaveRightsSignatureOperationCompleted
            End If
            ' Saves started at the same time without distinct userState objects cannot be matched
            ' to their replies in SaveRightsSignatureCompleted, and here each reply reports the
            ' outcome of one write.
            Me.InvokeAsync("SaveRightsSignature", New Object() {certificationId, signature}, Me.SaveRightsSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRightsSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRightsSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string, or the Error of a failed save, reaches callers only through
                ' this event. Without a subscriber, a failed save goes unnoticed.
                RaiseEvent SaveRightsSignatureCompleted(Me, New SaveRightsSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadUnduplicatedReportedParticipan"& _ 
            "tData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadUnduplicatedReportedParticipantData(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String) As String
            ' The five arguments are sent in this order, and all but ReportBy travel as strings.
            ' Nothing here checks their format before sending.
            Dim results() As Object = Me.Invoke("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs})
            ' The report comes back as one string of any size. The inherited Timeout property,
            ' 100000 milliseconds unless changed, limits how long Invoke waits; exceeding it
            ' raises a WebException instead of returning.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadUnduplicatedReportedParticipantData(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values in the same order as the synchronous call, because BeginInvoke
            ' matches them by position to that method's parameters.
            Return Me.BeginInvoke("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs}, callback, asyncState)
        End Function
        
        Public Function EndLoadUnduplicatedReportedParticipantData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A timeout or fault during a Begin call surfaces here as an exception, not in the
            ' callback passed to BeginLoadUnduplicatedReportedParticipantData.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadUnduplicatedReportedParticipantDataAsync(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String)
            Me.LoadUnduplicatedReportedParticipantDataAsync(ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs, Nothing)
        End Sub
        
        Public Overloads Sub LoadUnduplicatedReportedParticipantDataAsync(ByVal ReportBy As Integer, ByVal ReportingCYM As String, ByVal GranteeIDs As String, ByVal AgencyIDs As String, ByVal ClinicIDs As String, ByVal userState As Object)
            If (Me.LoadUnduplicatedReportedParticipantDataOperationCompleted Is Nothing) Then
                Me.LoadUnduplicatedReportedParticipantDataOperationCompleted = AddressOf Me.OnLoadUnduplicatedReportedParticipantDataOperationCompleted
            End If
            ' A long-running report started this way does not block the calling thread. Its string
            ' result and any Error arrive together in
            ' LoadUnduplicatedReportedParticipantDataCompleted.
            Me.InvokeAsync("LoadUnduplicatedReportedParticipantData", New Object() {ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs}, Me.LoadUnduplicatedReportedParticipantDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadUnduplicatedReportedParticipantDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadUnduplicatedReportedParticipantDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on together, so a handler can
                ' use UserState to tell which of several pending reports has finished.
                RaiseEvent LoadUnduplicatedReportedParticipantDataCompleted(Me, New LoadUnduplicatedReportedParticipantDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAddressLabelsForHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAddressLabelsForHousehold(ByVal householdId As String) As String
            ' householdId is a String here while certification ids elsewhere are Integer. The type
            ' fixes the element type on the wire, so it must match the service's declaration.
            Dim results() As Object = Me.Invoke("GetAddressLabelsForHousehold", New Object() {householdId})
            ' Example: a household id of "0042" keeps its leading zeros because it is sent as
            ' text, while an Integer parameter holding 42 would send 42.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAddressLabelsForHousehold(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single householdId string is sent under the same element name as in the
            ' synchronous form, so both forms reach the service in the same request shape.
            Return Me.BeginInvoke("GetAddressLabelsForHousehold", New Object() {householdId}, callback, asyncState)
        End Function
        
        Public Function EndGetAddressLabelsForHousehold(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAddressLabelsForHouseholdAsync(ByVal householdId As String)
            Me.GetAddressLabelsForHouseholdAsync(householdId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Label lookups for a household and for a member use separate completion fields and
        ''' events, so a handler on one never receives the other's results.
        ''' </summary>
        Public Overloads Sub GetAddressLabelsForHouseholdAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetAddressLabelsForHouseholdOperationCompleted Is Nothing) Then
                Me.GetAddressLabelsForHouseholdOperationCompleted = AddressOf Me.OnGetAddressLabelsForHouseholdOperationCompleted
            End If
            Me.InvokeAsync("GetAddressLabelsForHousehold", New Object() {householdId}, Me.GetAddressLabelsForHouseholdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressLabelsForHouseholdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAddressLabelsForHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAddressLabelsForHouseholdCompleted(Me, New GetAddressLabelsForHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAddressLabelsForMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAddressLabelsForMember(ByVal stateWicId As String) As String
            ' Same shape as GetChildBfStopReasons: one stateWicId string in and one string out,
            ' with no processing in between.
            Dim results() As Object = Me.Invoke("GetAddressLabelsForMember", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAddressLabelsForMember(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the single id travels in the array; callback and asyncState stay on the client
            ' and are never sent to the service.
            Return Me.BeginInvoke("GetAddressLabelsForMember", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetAddressLabelsForMember(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAddressLabelsForMemberAsync(ByVal stateWicId As String)
            Me.GetAddressLabelsForMemberAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetAddressLabelsForMemberAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetAddressLabelsForMemberOperationCompleted Is Nothing) Then
                Me.GetAddressLabelsForMemberOperationCompleted = AddressOf Me.OnGetAddressLabelsForMemberOperationCompleted
            End If
            ' With no userState, overlapping label requests for different members cannot be told
            ' apart when GetAddressLabelsForMemberCompleted fires.
            Me.InvokeAsync("GetAddressLabelsForMember", New Object() {stateWicId}, Me.GetAddressLabelsForMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressLabelsForMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAddressLabelsForMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAddressLabelsForMemberCompleted(Me, New GetAddressLabelsForMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/RiskFactorSearch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function RiskFactorSearch(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String) As String
            ' Each search field is sent unchanged, ids included. No check is made here for empty
            ' or Nothing values.
            Dim results() As Object = Me.Invoke("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode})
            ' Example: a search with description "abc" and the other four fields set to Nothing
            ' still sends a five-element array. The position of each value, not its content,
            ' decides which element it fills.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRiskFactorSearch(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any change to the order of the five search fields must be made in the synchronous
            ' method, in this method and in the Async overload together, because each builds its
            ' own array.
            Return Me.BeginInvoke("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode}, callback, asyncState)
        End Function
        
        Public Function EndRiskFactorSearch(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RiskFactorSearchAsync(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String)
            ' Forwards all five search fields unchanged, with Nothing as the state, to the
            ' overload that starts the call.
            Me.RiskFactorSearchAsync(description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode, Nothing)
        End Sub
        
        Public Overloads Sub RiskFactorSearchAsync(ByVal description As String, ByVal riskFactorId As String, ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BreastfeedingCode As String, ByVal userState As Object)
            If (Me.RiskFactorSearchOperationCompleted Is Nothing) Then
                Me.RiskFactorSearchOperationCompleted = AddressOf Me.OnRiskFactorSearchOperationCompleted
            End If
            ' A search started while an earlier one is pending runs alongside it. Both complete
            ' through RiskFactorSearchCompleted in whatever order their replies arrive.
            Me.InvokeAsync("RiskFactorSearch", New Object() {description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode}, Me.RiskFactorSearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnRiskFactorSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.RiskFactorSearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RiskFactorSearchCompleted(Me, New RiskFactorSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStatePrograms", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStatePrograms() As String
            ' New Object(-1) {} is an array of length zero, which matches an operation with no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetStatePrograms", New Object(-1) {})
            ' The whole list comes back as one string in results(0). An empty list and a null
            ' reply are different cases: the second yields Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStatePrograms(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is required even with no parameters, because BeginInvoke
            ' expects an array whose length matches the operation's parameter count.
            Return Me.BeginInvoke("GetStatePrograms", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStatePrograms(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStateProgramsAsync()
            ' Nothing here matches the single Object parameter of the other overload, so this call
            ' starts the request with no user state.
            Me.GetStateProgramsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetStateProgramsAsync(ByVal userState As Object)
            If (Me.GetStateProgramsOperationCompleted Is Nothing) Then
                Me.GetStateProgramsOperationCompleted = AddressOf Me.OnGetStateProgramsOperationCompleted
            End If
            ' An operation without parameters still goes through the shared completion delegate
            ' and the Completed event, exactly as the operations that take arguments do.
            Me.InvokeAsync("GetStatePrograms", New Object(-1) {}, Me.GetStateProgramsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStateProgramsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the program list string through the typed event arguments. When
                ' Error is set, that string is not meaningful.
                RaiseEvent GetStateProgramsCompleted(Me, New GetStateProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyProgramLocationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAgencyProgramLocationListItems(ByVal agencyId As String) As String
            ' agencyId is sent as text, like householdId, so the exact string given, including any
            ' spaces or leading zeros, reaches the service.
            Dim results() As Object = Me.Invoke("GetAgencyProgramLocationListItems", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgencyProgramLocationListItems(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The IAsyncResult must be passed to
            ' EndGetAgencyProgramLocationListItems to obtain the list or the fault.
            Return Me.BeginInvoke("GetAgencyProgramLocationListItems", New Object() {agencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetAgencyProgramLocationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAgencyProgramLocationListItemsAsync(ByVal agencyId As String)
            Me.GetAgencyProgramLocationListItemsAsync(agencyId, Nothing)
        End Sub
        
        Public Overloads Sub GetAgencyProgramLocationListItemsAsync(ByVal agencyId As String, ByVal userState As Object)
            ' Created on the first asynchronous call and then reused, as for every other operation
            ' here, so all calls of this operation share one completion delegate.
            If (Me.GetAgencyProgramLocationListItemsOperationCompleted Is Nothing) Then
                Me.GetAgencyProgramLocationListItemsOperationCompleted = AddressOf Me.OnGetAgencyProgramLocationListItemsOperationCompleted
            End If
            ' One agencyId string is sent. The result returns only through the completion delegate
            ' stored above, never to this method's caller.
            Me.InvokeAsync("GetAgencyProgramLocationListItems", New Object() {agencyId}, Me.GetAgencyProgramLocationListItemsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
