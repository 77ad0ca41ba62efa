' Sends sanction, fine, complaint, resolved-complaint, corrective-action and
' corrective-action-plan requests to a SOAP service, passing ids, flags, dates or XML text and
' receiving one string back per call. Most operations come in three forms, all built on
' SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and an Async method over InvokeAsync that reports through a Completed event. In every
' form the argument array must follow the method's parameter order, and the first reply element is
' cast to String. The Async forms keep one lazily created completion delegate per operation on the
' instance, so attach Completed handlers before starting a call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Passes Nothing as userState, so a Completed handler cannot tell this call from other
        ''' GetSanction calls by its UserState.
        ''' </summary>
        Public Overloads Sub GetSanctionAsync(ByVal sanctionId As Integer)
            Me.GetSanctionAsync(sanctionId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once without waiting for the reply; the outcome arrives later through
        ''' GetSanctionCompleted, and userState comes back unchanged in those event arguments, which
        ''' is how a handler matches replies to calls when several are in flight.
        ''' </summary>
        Public Overloads Sub GetSanctionAsync(ByVal sanctionId As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first call and kept in a field, so every
            ' later GetSanction call on this instance reuses the same callback instead of
            ' allocating a new one.
            If (Me.GetSanctionOperationCompleted Is Nothing) Then
                Me.GetSanctionOperationCompleted = AddressOf Me.OnGetSanctionOperationCompleted
            End If
            ' The string names the operation whose SOAP metadata drives the request, and
            ' sanctionId is the array's only element; InvokeAsync routes completion to the cached
            ' delegate above.
            Me.InvokeAsync("GetSanction", New Object() {sanctionId}, Me.GetSanctionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context that was current when the
        ''' call started, and turns the generic completion data into the operation's own
        ''' event-argument type.
        ''' </summary>
        Private Sub OnGetSanctionOperationCompleted(ByVal arg As Object)
            ' GetSanctionCompletedEvent is the backing field of the GetSanctionCompleted event;
            ' when no handler is attached, the reply, including any error, is dropped without
            ' notice.
            If (Not (Me.GetSanctionCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                ' what arrives here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through as they are; a failed or
                ' cancelled call still raises the event, so handlers must check Error and
                ' Cancelled before reading any result.
                RaiseEvent GetSanctionCompleted(Me, New GetSanctionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking save of a fine: the request carries startDate as a Date, parentId, isEvent and
        ''' the fine itself as XML text, and the method is marked with
        ''' CompressionSoapExtensionAttribute, as is each blocking operation declared this way
        ''' below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFine(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String) As String
            ' Invoke blocks the calling thread until the reply arrives and throws on a SOAP fault
            ' or transport failure, so nothing is returned in those cases; the array's order must
            ' match the parameter list, because values are serialized by position under the
            ' parameters' names.
            Dim results() As Object = Me.Invoke("SaveFine", New Object() {startDate, parentId, isEvent, fineXml})
            ' The return value is the first reply element; for a reply holding one string the
            ' array has length 1 and results(0) is that string. If the element is absent or nil,
            ' results(0) is Nothing and Nothing is returned.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern: returns at once, runs callback (which may be
        ''' Nothing) once the reply is in, and carries asyncState only inside the returned
        ''' IAsyncResult; asyncState is never sent to the service.
        ''' </summary>
        Public Function BeginSaveFine(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFine", New Object() {startDate, parentId, isEvent, fineXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginSaveFine; EndInvoke waits if the call is still
        ''' running and rethrows any error the call met, so failures surface here rather than in
        ''' BeginSaveFine.
        ''' </summary>
        Public Function EndSaveFine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub SaveFineAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String)
            Me.SaveFineAsync(startDate, parentId, isEvent, fineXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of SaveFine: arguments are packed in the same order as the blocking
        ''' call, and the reply is delivered through SaveFineCompleted rather than returned.
        ''' </summary>
        Public Overloads Sub SaveFineAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String, ByVal userState As Object)
            ' Filled once with the handler below and shared by all later SaveFine calls on this
            ' proxy instance.
            If (Me.SaveFineOperationCompleted Is Nothing) Then
                Me.SaveFineOperationCompleted = AddressOf Me.OnSaveFineOperationCompleted
            End If
            ' Unlike the Begin/End form, no callback is passed in by the caller; completion always
            ' goes through the shared SaveFineOperationCompleted delegate.
            Me.InvokeAsync("SaveFine", New Object() {startDate, parentId, isEvent, fineXml}, Me.SaveFineOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFineOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing is subscribed to SaveFineCompleted.
            If (Not (Me.SaveFineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to SaveFineCompletedEventArgs; the string the
                ' service returned sits at index 0 of it.
                RaiseEvent SaveFineCompleted(Me, New SaveFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one fine by fineId and returns whatever string the service sends back for that
        ''' id; it follows the same SOAP style and namespaces as SaveFine.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFine(ByVal fineId As Integer) As String
            ' For example, GetFine(42) sends an argument array of {42}, and the single string
            ' element of the reply array becomes the return value.
            Dim results() As Object = Me.Invoke("GetFine", New Object() {fineId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same fineId as GetFine plus the callback and state used by the IAsyncResult
        ''' pattern.
        ''' </summary>
        Public Function BeginGetFine(ByVal fineId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFine", New Object() {fineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Each IAsyncResult from BeginGetFine is meant for one EndGetFine call, which yields the
        ''' same string GetFine would have returned.
        ''' </summary>
        Public Function EndGetFine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Leaves UserState as Nothing in the GetFineCompleted arguments.
        ''' </summary>
        Public Overloads Sub GetFineAsync(ByVal fineId As Integer)
            Me.GetFineAsync(fineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetFine in the background; several calls may be outstanding at once, each
        ''' reported by its own GetFineCompleted event.
        ''' </summary>
        Public Overloads Sub GetFineAsync(ByVal fineId As Integer, ByVal userState As Object)
            ' Lazily binds the shared completion delegate for GetFine, as the other Async methods
            ' do for their operations.
            If (Me.GetFineOperationCompleted Is Nothing) Then
                Me.GetFineOperationCompleted = AddressOf Me.OnGetFineOperationCompleted
            End If
            Me.InvokeAsync("GetFine", New Object() {fineId}, Me.GetFineOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFineOperationCompleted(ByVal arg As Object)
            ' With no subscriber the result of this GetFine call is not delivered anywhere.
            If (Not (Me.GetFineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with this proxy as sender, so one handler can serve several
                ' proxy instances.
                RaiseEvent GetFineCompleted(Me, New GetFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other saves, SaveComplaint sends no parentId or isEvent; it sends startDate
        ''' as a Date, a free-text eventDescription and the complaint as XML text, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplaint(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String) As String
            ' Swapping elements in this array would send each value under the wrong parameter
            ' name, and with Option Strict Off a mismatched type may only fail at run time during
            ' serialization.
            Dim results() As Object = Me.Invoke("SaveComplaint", New Object() {startDate, eventDescription, complaintXml})
            ' The string the service sends back is returned as it is; no parsing happens on this
            ' side.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Arguments follow SaveComplaint's order, and callback and asyncState are consumed locally
        ''' rather than sent.
        ''' </summary>
        Public Function BeginSaveComplaint(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveComplaint", New Object() {startDate, eventDescription, complaintXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any SOAP fault or transport error from the call started by BeginSaveComplaint.
        ''' </summary>
        Public Function EndSaveComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Calls the overload below with no user state.
        ''' </summary>
        Public Overloads Sub SaveComplaintAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String)
            Me.SaveComplaintAsync(startDate, eventDescription, complaintXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs startDate, eventDescription and complaintXml in the blocking order and reports
        ''' through SaveComplaintCompleted.
        ''' </summary>
        Public Overloads Sub SaveComplaintAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String, ByVal userState As Object)
            ' Created once per proxy instance, then reused by every SaveComplaintAsync call.
            If (Me.SaveComplaintOperationCompleted Is Nothing) Then
                Me.SaveComplaintOperationCompleted = AddressOf Me.OnSaveComplaintOperationCompleted
            End If
            Me.InvokeAsync("SaveComplaint", New Object() {startDate, eventDescription, complaintXml}, Me.SaveComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveComplaintOperationCompleted(ByVal arg As Object)
            ' SaveComplaintCompletedEvent is empty until a handler is added to
            ' SaveComplaintCompleted, and then the reply is discarded.
            If (Not (Me.SaveComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded together with Results, so a faulted save still
                ' reaches the handler.
                RaiseEvent SaveComplaintCompleted(Me, New SaveComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a complaint by complaintId; the single integer is the whole request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplaint(ByVal complaintId As Integer) As String
            ' A complaintId of 0 or a negative value is sent as is; this method performs no range
            ' check of its own.
            Dim results() As Object = Me.Invoke("GetComplaint", New Object() {complaintId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only complaintId goes to the service; asyncState comes back through the IAsyncResult.
        ''' </summary>
        Public Function BeginGetComplaint(ByVal complaintId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplaint", New Object() {complaintId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call begun by BeginGetComplaint and returns its string or rethrows its
        ''' error.
        ''' </summary>
        Public Function EndGetComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience form that leaves UserState as Nothing.
        ''' </summary>
        Public Overloads Sub GetComplaintAsync(ByVal complaintId As Integer)
            Me.GetComplaintAsync(complaintId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based counterpart of GetComplaint, reporting through GetComplaintCompleted.
        ''' </summary>
        Public Overloads Sub GetComplaintAsync(ByVal complaintId As Integer, ByVal userState As Object)
            ' The delegate is built on the first GetComplaintAsync call and kept for later ones.
            If (Me.GetComplaintOperationCompleted Is Nothing) Then
                Me.GetComplaintOperationCompleted = AddressOf Me.OnGetComplaintOperationCompleted
            End If
            Me.InvokeAsync("GetComplaint", New Object() {complaintId}, Me.GetComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplaintOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply of this call is lost, including any error.
            If (Not (Me.GetComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches the handler inside the Results array given to
                ' GetComplaintCompletedEventArgs.
                RaiseEvent GetComplaintCompleted(Me, New GetComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as SaveFine: startDate as a Date, parentId, isEvent and the resolved
        ''' complaint as XML text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveResolvedComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveResolvedComplaint(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String) As String
            ' The four values are serialized in this array order under the matching parameter
            ' names; the string in the reply is the result.
            Dim results() As Object = Me.Invoke("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes SaveResolvedComplaint's four arguments plus the callback and state used only on
        ''' the client side.
        ''' </summary>
        Public Function BeginSaveResolvedComplaint(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginSaveResolvedComplaint and rethrows any failure it
        ''' met.
        ''' </summary>
        Public Function EndSaveResolvedComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with userState Nothing.
        ''' </summary>
        Public Overloads Sub SaveResolvedComplaintAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String)
            Me.SaveResolvedComplaintAsync(startDate, parentId, isEvent, resolvedComplaintXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts SaveResolvedComplaint without blocking; the outcome arrives through
        ''' SaveResolvedComplaintCompleted.
        ''' </summary>
        Public Overloads Sub SaveResolvedComplaintAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String, ByVal userState As Object)
            ' Binds the shared completion delegate on first use only.
            If (Me.SaveResolvedComplaintOperationCompleted Is Nothing) Then
                Me.SaveResolvedComplaintOperationCompleted = AddressOf Me.OnSaveResolvedComplaintOperationCompleted
            End If
            Me.InvokeAsync("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml}, Me.SaveResolvedComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveResolvedComplaintOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed to
            ' SaveResolvedComplaintCompleted.
            If (Not (Me.SaveResolvedComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState reach the handler unchanged.
                RaiseEvent SaveResolvedComplaintCompleted(Me, New SaveResolvedComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one resolved complaint by resolvedComplaintId and returns the service's string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetResolvedComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetResolvedComplaint(ByVal resolvedComplaintId As Integer) As String
            ' The array holds just the id, e.g. {7} for id 7, and results(0) of the reply is
            ' returned.
            Dim results() As Object = Me.Invoke("GetResolvedComplaint", New Object() {resolvedComplaintId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The id is the only value sent; callback and asyncState stay on the client.
        ''' </summary>
        Public Function BeginGetResolvedComplaint(ByVal resolvedComplaintId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResolvedComplaint", New Object() {resolvedComplaintId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginGetResolvedComplaint; errors from the call are
        ''' rethrown here.
        ''' </summary>
        Public Function EndGetResolvedComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Leaves UserState as Nothing for GetResolvedComplaintCompleted.
        ''' </summary>
        Public Overloads Sub GetResolvedComplaintAsync(ByVal resolvedComplaintId As Integer)
            Me.GetResolvedComplaintAsync(resolvedComplaintId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form that reports through GetResolvedComplaintCompleted instead of returning
        ''' a value.
        ''' </summary>
        Public Overloads Sub GetResolvedComplaintAsync(ByVal resolvedComplaintId As Integer, ByVal userState As Object)
            ' Created once and reused for every GetResolvedComplaintAsync call on this instance.
            If (Me.GetResolvedComplaintOperationCompleted Is Nothing) Then
                Me.GetResolvedComplaintOperationCompleted = AddressOf Me.OnGetResolvedComplaintOperationCompleted
            End If
            Me.InvokeAsync("GetResolvedComplaint", New Object() {resolvedComplaintId}, Me.GetResolvedComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResolvedComplaintOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is dropped.
            If (Not (Me.GetResolvedComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResolvedComplaintCompleted(Me, New GetResolvedComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SaveFine except that startDate is a String rather than a Date, so the text
        ''' is sent exactly as passed and the serializer applies no date formatting to it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorrectiveAction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCorrectiveAction(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String) As String
            ' The values go out in the order startDate, parentId, isEvent, CorrectiveActionXml;
            ' reordering would send them under the wrong names.
            Dim results() As Object = Me.Invoke("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Accepts the same String startDate as SaveCorrectiveAction, plus the callback and state
        ''' for the IAsyncResult pattern.
        ''' </summary>
        Public Function BeginSaveCorrectiveAction(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string for the call started by BeginSaveCorrectiveAction, or
        ''' rethrows its error.
        ''' </summary>
        Public Function EndSaveCorrectiveAction(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Calls the overload below with no user state.
        ''' </summary>
        Public Overloads Sub SaveCorrectiveActionAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String)
            Me.SaveCorrectiveActionAsync(startDate, parentId, isEvent, CorrectiveActionXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking save of a corrective action, reported through
        ''' SaveCorrectiveActionCompleted.
        ''' </summary>
        Public Overloads Sub SaveCorrectiveActionAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String, ByVal userState As Object)
            ' The completion delegate for SaveCorrectiveAction is created once and shared by later
            ' calls.
            If (Me.SaveCorrectiveActionOperationCompleted Is Nothing) Then
                Me.SaveCorrectiveActionOperationCompleted = AddressOf Me.OnSaveCorrectiveActionOperationCompleted
            End If
            Me.InvokeAsync("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml}, Me.SaveCorrectiveActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCorrectiveActionOperationCompleted(ByVal arg As Object)
            ' When SaveCorrectiveActionCompleted has no handler, nothing is raised and the outcome
            ' is lost.
            If (Not (Me.SaveCorrectiveActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A faulted or cancelled save still raises the event with Error or Cancelled set.
                RaiseEvent SaveCorrectiveActionCompleted(Me, New SaveCorrectiveActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one corrective action by CorrectiveActionID and returns the service's string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorrectiveAction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorrectiveAction(ByVal CorrectiveActionID As Integer) As String
            ' The single id is the whole request body; the first reply element is returned.
            Dim results() As Object = Me.Invoke("GetCorrectiveAction", New Object() {CorrectiveActionID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only CorrectiveActionID is sent to the service.
        ''' </summary>
        Public Function BeginGetCorrectiveAction(ByVal CorrectiveActionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorrectiveAction", New Object() {CorrectiveActionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetCorrectiveAction and surfaces any fault or transport error from that
        ''' call.
        ''' </summary>
        Public Function EndGetCorrectiveAction(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Leaves UserState as Nothing for GetCorrectiveActionCompleted.
        ''' </summary>
        Public Overloads Sub GetCorrectiveActionAsync(ByVal CorrectiveActionID As Integer)
            Me.GetCorrectiveActionAsync(CorrectiveActionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetCorrectiveAction in the background and reports through
        ''' GetCorrectiveActionCompleted.
        ''' </summary>
        Public Overloads Sub GetCorrectiveActionAsync(ByVal CorrectiveActionID As Integer, ByVal userState As Object)
            ' Lazily bound, then reused for each GetCorrectiveActionAsync call.
            If (Me.GetCorrectiveActionOperationCompleted Is Nothing) Then
                Me.GetCorrectiveActionOperationCompleted = AddressOf Me.OnGetCorrectiveActionOperationCompleted
            End If
            Me.InvokeAsync("GetCorrectiveAction", New Object() {CorrectiveActionID}, Me.GetCorrectiveActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorrectiveActionOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no delivery of the reply.
            If (Not (Me.GetCorrectiveActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the same four completion values the proxy got from
                ' InvokeAsync.
                RaiseEvent GetCorrectiveActionCompleted(Me, New GetCorrectiveActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one corrective action plan by CorrectiveActionPlanID and returns the service's
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorrectiveActionPlan", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorrectiveActionPlan(ByVal CorrectiveActionPlanID As Integer) As String
            ' For example, id 3 is sent as {3}, and results(0) from the reply is returned as a
            ' String.
            Dim results() As Object = Me.Invoke("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The id is the only value sent; asyncState stays in the IAsyncResult.
        ''' </summary>
        Public Function BeginGetCorrectiveActionPlan(ByVal CorrectiveActionPlanID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call begun by BeginGetCorrectiveActionPlan and rethrows its error if it
        ''' failed.
        ''' </summary>
        Public Function EndGetCorrectiveActionPlan(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience form with UserState Nothing.
        ''' </summary>
        Public Overloads Sub GetCorrectiveActionPlanAsync(ByVal CorrectiveActionPlanID As Integer)
            Me.GetCorrectiveActionPlanAsync(CorrectiveActionPlanID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of GetCorrectiveActionPlan, reporting through
        ''' GetCorrectiveActionPlanCompleted.
        ''' </summary>
        Public Overloads Sub GetCorrectiveActionPlanAsync(ByVal CorrectiveActionPlanID As Integer, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance.
            If (Me.GetCorrectiveActionPlanOperationCompleted Is Nothing) Then
                Me.GetCorrectiveActionPlanOperationCompleted = AddressOf Me.OnGetCorrectiveActionPlanOperationCompleted
            End If
            Me.InvokeAsync("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID}, Me.GetCorrectiveActionPlanOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorrectiveActionPlanOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached.
            If (Not (Me.GetCorrectiveActionPlanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged.
                RaiseEvent GetCorrectiveActionPlanCompleted(Me, New GetCorrectiveActionPlanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SaveCorrectiveAction: startDate is a String sent verbatim, followed by
        ''' parentId, isEvent and the plan as XML text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorrectiveActionPlan", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCorrectiveActionPlan(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String) As String
            ' Values are serialized in array order; the first reply element is the returned
            ' string.
            Dim results() As Object = Me.Invoke("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes SaveCorrectiveActionPlan's four arguments plus callback and state that never leave
        ''' the client.
        ''' </summary>
        Public Function BeginSaveCorrectiveActionPlan(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string for the call begun by BeginSaveCorrectiveActionPlan, or rethrows its
        ''' failure.
        ''' </summary>
        Public Function EndSaveCorrectiveActionPlan(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with userState Nothing.
        ''' </summary>
        Public Overloads Sub SaveCorrectiveActionPlanAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String)
            Me.SaveCorrectiveActionPlanAsync(startDate, parentId, isEvent, CorrectiveActionPlanXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save without blocking; userState comes back with the completion data.
        ''' </summary>
        Public Overloads Sub SaveCorrectiveActionPlanAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String, ByVal userState As Object)
            ' SaveCorrectiveActionPlanOperationCompleted is filled once with
            ' OnSaveCorrectiveActionPlanOperationCompleted and reused on later calls.
            If (Me.SaveCorrectiveActionPlanOperationCompleted Is Nothing) Then
                Me.SaveCorrectiveActionPlanOperationCompleted = AddressOf Me.OnSaveCorrectiveActionPlanOperationCompleted
            End If
            ' Packs the four values in the blocking order and routes completion to the cached
            ' delegate.
            Me.InvokeAsync("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml}, Me.SaveCorrectiveActionPlanOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
