' Client-side SOAP proxy operations for a vendor web service: term disqualifications, compliance
' buys and their lists, returned compliance buys, a participant id, the minimum vendor ID length,
' and saves of compliance buys, compliance buy lists and returned compliance buys. Every operation
' is offered in three call styles, all built on the inherited SoapHttpClientProtocol: a blocking
' call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based pair
' through InvokeAsync. The event-based style uses per-operation class state: a completion delegate
' created on first use and a Completed event. The private handler repackages the framework's
' InvokeCompletedEventArgs into an operation-specific args type before raising that event. Every
' result is read from the first slot of the response array; all are strings except the vendor ID
' length, which is an Integer.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTermDisqualifications", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTermDisqualifications(ByVal selectedVendorIds As String) As String
            ' Invoke finds the operation's SOAP metadata by this string, so the string must match
            ' this function's own name. The Object array must list the arguments in parameter
            ' order, because the serializer maps them by position into the wrapped request
            ' element. The call blocks until the response arrives, and a SOAP fault is thrown from
            ' here as a SoapException.
            Dim results() As Object = Me.Invoke("GetTermDisqualifications", New Object() {selectedVendorIds})
            ' The first element of results holds the return value. CType of a Nothing element to
            ' String yields Nothing, so callers can receive a null string instead of an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTermDisqualifications(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The callback runs when the response is
            ' ready, and asyncState travels back on the returned IAsyncResult. The caller must
            ' later hand that IAsyncResult to EndGetTermDisqualifications to collect the result.
            Return Me.BeginInvoke("GetTermDisqualifications", New Object() {selectedVendorIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTermDisqualifications(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error it hit. A
            ' failure started by the Begin call therefore only shows up here, and it is lost if
            ' End is never called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same first-slot unpacking as the blocking call, so both styles return identical
            ' values for the same response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTermDisqualificationsAsync(ByVal selectedVendorIds As String)
            ' Forwards Nothing as userState, so this call carries no token that CancelAsync could
            ' later use to single it out.
            Me.GetTermDisqualificationsAsync(selectedVendorIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTermDisqualificationsAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then kept, so later
            ' calls reuse one delegate rather than binding a new one each time.
            If (Me.GetTermDisqualificationsOperationCompleted Is Nothing) Then
                ' The delegate points at the private handler below, which turns the framework
                ' callback into the public Completed event.
                Me.GetTermDisqualificationsOperationCompleted = AddressOf Me.OnGetTermDisqualificationsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the framework calls the delegate
            ' through the synchronization context captured at this call, so in a UI application
            ' the handler runs on the thread that started the request.
            Me.InvokeAsync("GetTermDisqualifications", New Object() {selectedVendorIds}, Me.GetTermDisqualificationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the raw completion from InvokeAsync and forwards it to subscribers of
        ''' GetTermDisqualificationsCompleted.
        ''' </summary>
        Private Sub OnGetTermDisqualificationsOperationCompleted(ByVal arg As Object)
            ' GetTermDisqualificationsCompletedEvent is the backing field that VB creates for the
            ' event. It is Nothing when no handler is attached, and then the result, any error and
            ' the cancel flag are not surfaced anywhere.
            If (Not (Me.GetTermDisqualificationsCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs as arg, which this narrowing cast
                ' relies on.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged. A handler
                ' should check Error and Cancelled before it uses the result.
                RaiseEvent GetTermDisqualificationsCompleted(Me, New GetTermDisqualificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuy(ByVal complianceBuyId As Integer) As String
            ' Same blocking pattern as GetTermDisqualifications, but the single argument is an
            ' Integer id, which is boxed into the Object array.
            Dim results() As Object = Me.Invoke("GetComplianceBuy", New Object() {complianceBuyId})
            ' A missing return element comes back as Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplianceBuy(ByVal complianceBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the GetComplianceBuy pair. The IAsyncResult returned here must be
            ' passed to EndGetComplianceBuy, not to the End method of another operation.
            Return Me.BeginInvoke("GetComplianceBuy", New Object() {complianceBuyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any transport or SOAP failure of the request started by
            ' BeginGetComplianceBuy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyAsync(ByVal complianceBuyId As Integer)
            ' Convenience overload that runs with no userState.
            Me.GetComplianceBuyAsync(complianceBuyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyAsync(ByVal complianceBuyId As Integer, ByVal userState As Object)
            ' The delegate field is checked and set on the calling thread, so the first two
            ' concurrent callers may each assign it. Both then bind the same handler.
            If (Me.GetComplianceBuyOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyOperationCompleted = AddressOf Me.OnGetComplianceBuyOperationCompleted
            End If
            ' The id travels in the same one-element array shape as in the blocking call, so the
            ' server sees an identical request.
            Me.InvokeAsync("GetComplianceBuy", New Object() {complianceBuyId}, Me.GetComplianceBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens, including the cast and the creation of the args
            ' object.
            If (Not (Me.GetComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed through whole, and its first slot holds the same
                ' value the blocking call would return.
                RaiseEvent GetComplianceBuyCompleted(Me, New GetComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyList(ByVal complianceBuyListId As Integer) As String
            ' Fetches a compliance buy list by its Integer id; otherwise the same shape as
            ' GetComplianceBuy.
            Dim results() As Object = Me.Invoke("GetComplianceBuyList", New Object() {complianceBuyListId})
            ' Returns the first response element as a String, or Nothing if that element is empty.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplianceBuyList(ByVal complianceBuyListId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start for GetComplianceBuyList; pairs only with
            ' EndGetComplianceBuyList.
            Return Me.BeginInvoke("GetComplianceBuyList", New Object() {complianceBuyListId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplianceBuyList(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the list request finishes if it has not yet done so.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyListAsync(ByVal complianceBuyListId As Integer)
            ' Delegates to the two-argument overload with a Nothing userState.
            Me.GetComplianceBuyListAsync(complianceBuyListId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyListAsync(ByVal complianceBuyListId As Integer, ByVal userState As Object)
            ' The delegate for this operation is kept in its own field, so completions of
            ' different operations never reach each other's handlers.
            If (Me.GetComplianceBuyListOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyListOperationCompleted = AddressOf Me.OnGetComplianceBuyListOperationCompleted
            End If
            ' The operation name passed here must match the one used by the blocking call, or the
            ' framework would look up different metadata.
            Me.InvokeAsync("GetComplianceBuyList", New Object() {complianceBuyListId}, Me.GetComplianceBuyListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyListOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed list request leaves no trace on this path.
            If (Not (Me.GetComplianceBuyListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework result in GetComplianceBuyListCompletedEventArgs for the
                ' public event.
                RaiseEvent GetComplianceBuyListCompleted(Me, New GetComplianceBuyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReturnedComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReturnedComplianceBuy(ByVal returnedComplianceBuyId As Integer) As String
            ' Looks up a returned compliance buy by its Integer id, using the same Invoke pattern.
            Dim results() As Object = Me.Invoke("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId})
            ' The first result slot is returned as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReturnedComplianceBuy(ByVal returnedComplianceBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the returned-compliance-buy request without waiting for the reply.
            Return Me.BeginInvoke("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReturnedComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects and unpacks the reply started by BeginGetReturnedComplianceBuy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReturnedComplianceBuyAsync(ByVal returnedComplianceBuyId As Integer)
            ' No-userState overload for the event-based call.
            Me.GetReturnedComplianceBuyAsync(returnedComplianceBuyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReturnedComplianceBuyAsync(ByVal returnedComplianceBuyId As Integer, ByVal userState As Object)
            ' Lazy creation of the delegate again, so the handler is bound only once per proxy
            ' instance.
            If (Me.GetReturnedComplianceBuyOperationCompleted Is Nothing) Then
                Me.GetReturnedComplianceBuyOperationCompleted = AddressOf Me.OnGetReturnedComplianceBuyOperationCompleted
            End If
            ' Hands the id and the cached delegate to InvokeAsync together with the caller's
            ' userState.
            Me.InvokeAsync("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId}, Me.GetReturnedComplianceBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReturnedComplianceBuyOperationCompleted(ByVal arg As Object)
            ' The VB event backing field is Nothing until a handler is attached with AddHandler or
            ' Handles.
            If (Not (Me.GetReturnedComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetReturnedComplianceBuyCompleted with the copied completion data.
                RaiseEvent GetReturnedComplianceBuyCompleted(Me, New GetReturnedComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReturnedComplianceBuyChecksBySerialNo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer) As String
            ' The argument is an Integer serial number rather than a record id. The operation name
            ' string must still equal this method's name.
            Dim results() As Object = Me.Invoke("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno})
            ' A String result, unpacked like the others.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async start for the serial-number lookup.
            Return Me.BeginInvoke("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReturnedComplianceBuyChecksBySerialNo(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult from
            ' BeginGetReturnedComplianceBuyChecksBySerialNo.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReturnedComplianceBuyChecksBySerialNoAsync(ByVal serialno As Integer)
            ' Forwards with a Nothing userState.
            Me.GetReturnedComplianceBuyChecksBySerialNoAsync(serialno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReturnedComplianceBuyChecksBySerialNoAsync(ByVal serialno As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted Is Nothing) Then
                Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted = AddressOf Me.OnGetReturnedComplianceBuyChecksBySerialNoOperationCompleted
            End If
            ' The serial number is sent as the only element of the argument array.
            Me.InvokeAsync("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno}, Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReturnedComplianceBuyChecksBySerialNoOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building the event args.
            If (Not (Me.GetReturnedComplianceBuyChecksBySerialNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState to the subscribers unchanged.
                RaiseEvent GetReturnedComplianceBuyChecksBySerialNoCompleted(Me, New GetReturnedComplianceBuyChecksBySerialNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetParticipantId", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantId() As String
            ' New Object(-1) {} is an array whose upper bound is -1, which means zero elements.
            ' The operation takes no parameters, and the wrapped request element is sent empty.
            Dim results() As Object = Me.Invoke("GetParticipantId", New Object(-1) {})
            ' Returns the participant id as a String, or Nothing when the response slot is empty.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipantId(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request, again with an empty argument array.
            Return Me.BeginInvoke("GetParticipantId", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipantId(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the parameterless call and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantIdAsync()
            ' Nothing here is the userState, not an argument of the operation, because the
            ' operation has no arguments.
            Me.GetParticipantIdAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantIdAsync(ByVal userState As Object)
            ' Creates the delegate once and reuses it on every later call.
            If (Me.GetParticipantIdOperationCompleted Is Nothing) Then
                Me.GetParticipantIdOperationCompleted = AddressOf Me.OnGetParticipantIdOperationCompleted
            End If
            ' The same empty array shape as the blocking call keeps the request identical.
            Me.InvokeAsync("GetParticipantId", New Object(-1) {}, Me.GetParticipantIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipantIdOperationCompleted(ByVal arg As Object)
            ' No subscriber means the participant id from an async call is discarded.
            If (Not (Me.GetParticipantIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetParticipantIdCompleted.
                RaiseEvent GetParticipantIdCompleted(Me, New GetParticipantIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMinimumVendorIDLength", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMinimumVendorIDLength() As Integer
            ' Parameterless like GetParticipantId, so it sends an empty argument array.
            Dim results() As Object = Me.Invoke("GetMinimumVendorIDLength", New Object(-1) {})
            ' This operation returns an Integer. Under VB conversion rules CType(Nothing, Integer)
            ' is 0, so a Nothing first element reads as a length of 0 instead of raising an error.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMinimumVendorIDLength(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the Integer-returning pair; only the End method's return type differs
            ' from the string operations.
            Return Me.BeginInvoke("GetMinimumVendorIDLength", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMinimumVendorIDLength(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the request if needed and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion as the blocking call: for example, a boxed 8 in the first
            ' slot is returned as 8, and Nothing becomes 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMinimumVendorIDLengthAsync()
            ' Overload without userState.
            Me.GetMinimumVendorIDLengthAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMinimumVendorIDLengthAsync(ByVal userState As Object)
            ' Binds OnGetMinimumVendorIDLengthOperationCompleted once per proxy instance.
            If (Me.GetMinimumVendorIDLengthOperationCompleted Is Nothing) Then
                Me.GetMinimumVendorIDLengthOperationCompleted = AddressOf Me.OnGetMinimumVendorIDLengthOperationCompleted
            End If
            ' Empty argument array, cached delegate and the caller's userState go to InvokeAsync.
            Me.InvokeAsync("GetMinimumVendorIDLength", New Object(-1) {}, Me.GetMinimumVendorIDLengthOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinimumVendorIDLengthOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached.
            If (Not (Me.GetMinimumVendorIDLengthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the raw Results array, so the Integer conversion is left to
                ' the args type.
                RaiseEvent GetMinimumVendorIDLengthCompleted(Me, New GetMinimumVendorIDLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuy(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String) As String
            ' The three values go in parameter order: startDate, description, complianceBuyXml.
            ' Reordering the array without reordering the signature would send values under the
            ' wrong element names, or fail to serialize where the types differ.
            Dim results() As Object = Me.Invoke("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml})
            ' The save returns a String from the first response slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveComplianceBuy(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the save. The argument array must list the values in the same order as
            ' the blocking call.
            Return Me.BeginInvoke("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the save is rethrown here, not from BeginSaveComplianceBuy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyAsync(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String)
            ' Passes all three save values on unchanged, with a Nothing userState.
            Me.SaveComplianceBuyAsync(startDate, description, complianceBuyXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyAsync(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String, ByVal userState As Object)
            ' Creates the save-completion delegate once.
            If (Me.SaveComplianceBuyOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyOperationCompleted = AddressOf Me.OnSaveComplianceBuyOperationCompleted
            End If
            ' The array order again follows the parameter list: startDate first, complianceBuyXml
            ' last.
            Me.InvokeAsync("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml}, Me.SaveComplianceBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveComplianceBuyOperationCompleted(ByVal arg As Object)
            ' Without subscribers, neither the save result nor any error reaches the caller.
            If (Not (Me.SaveComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveComplianceBuyCompleted with the copied completion data.
                RaiseEvent SaveComplianceBuyCompleted(Me, New SaveComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuyList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String) As String
            ' Four values in order: startDate, parentId, isEvent, complianceBuyListXml. Position
            ' decides which request element each value fills.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml})
            ' Returns the first response slot as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveComplianceBuyList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four values in the same order, followed by the callback and state used by the
            ' Begin/End pattern.
            Return Me.BeginInvoke("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveComplianceBuyList(ByVal asyncResult As System.IAsyncResult) As String
            ' Unpacks the save-list reply and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String)
            ' Forwards all four values with a Nothing userState.
            Me.SaveComplianceBuyListAsync(startDate, parentId, isEvent, complianceBuyListXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String, ByVal userState As Object)
            ' Lazy creation of the save-list completion delegate.
            If (Me.SaveComplianceBuyListOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyListOperationCompleted = AddressOf Me.OnSaveComplianceBuyListOperationCompleted
            End If
            ' Argument order must match the blocking call exactly.
            Me.InvokeAsync("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml}, Me.SaveComplianceBuyListOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveComplianceBuyListOperationCompleted(ByVal arg As Object)
            ' Checks the event backing field before doing any work.
            If (Not (Me.SaveComplianceBuyListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the save-list outcome to SaveComplianceBuyListCompleted.
                RaiseEvent SaveComplianceBuyListCompleted(Me, New SaveComplianceBuyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveReturnedComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveReturnedComplianceBuy(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean) As String
            ' Seven values in parameter order, with Edited last. eventId and followupActivityId
            ' are both Integers, and isEvent and Edited are both Booleans. Swapping either pair
            ' still compiles, but the service would then read each value in the other's place.
            Dim results() As Object = Me.Invoke("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited})
            ' Returns the first response slot as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveReturnedComplianceBuy(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values in the same order as the blocking call, then the callback and
            ' state.
            Return Me.BeginInvoke("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveReturnedComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the returned-compliance-buy save and rethrows any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveReturnedComplianceBuyAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean)
            ' Passes the seven values through in order, with a Nothing userState.
            Me.SaveReturnedComplianceBuyAsync(startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveReturnedComplianceBuyAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean, ByVal userState As Object)
            ' Creates the save delegate on the first async call only.
            If (Me.SaveReturnedComplianceBuyOperationCompleted Is Nothing) Then
                Me.SaveReturnedComplianceBuyOperationCompleted = AddressOf Me.OnSaveReturnedComplianceBuyOperationCompleted
            End If
            ' The order must match the blocking call so both styles send the same request.
            Me.InvokeAsync("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited}, Me.SaveReturnedComplianceBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveReturnedComplianceBuyOperationCompleted(ByVal arg As Object)
            ' Nothing happens here when no handler is attached.
            If (Not (Me.SaveReturnedComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveReturnedComplianceBuyCompleted with Results, Error, Cancelled and
                ' UserState copied from the framework args.
                RaiseEvent SaveReturnedComplianceBuyCompleted(Me, New SaveReturnedComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
