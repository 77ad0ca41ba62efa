' Client proxy that calls the VendorServices SOAP operations over HTTP, with one group of members
' for each remote operation. Each group offers three ways to call: a blocking method that sends
' the request through Invoke and casts the first returned element, a Begin/End pair on the
' IAsyncResult pattern, and an event-based Async pair that starts InvokeAsync and later raises a
' Completed event through a private handler. All three routes pass the same operation name string,
' so the SOAP attributes on the blocking method set the wire format for every route. The only
' state kept is one completion delegate per operation, created on first use and reused afterwards.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.ServiceAgents.Breastfeeding
Imports WIC.ServiceAgents.Common
Imports WIC.ServiceAgents.Calendar
Imports WIC.ServiceAgents.DataSynchronizationMIMETO


Namespace VendorServices


Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetComplianceBuy(ByVal complianceBuyId As Integer) As String
        ' Invoke finds the proxy method whose name matches the string, so that method's
        ' SoapDocumentMethod and CompressionSoapExtension attributes describe the call, and it
        ' matches the argument array to that method's parameters by position. With Wrapped style,
        ' a call with 42 sends a GetComplianceBuy element in the request namespace that holds a
        ' complianceBuyId element containing 42. A SOAP fault returned by the server is thrown
        ' here as an exception.
        Dim results() As Object = Me.Invoke("GetComplianceBuy", New Object() {complianceBuyId})
        ' Invoke returns the return value first, followed by any out parameters; this operation
        ' has none, so results holds one element, the reply string.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetComplianceBuy(ByVal complianceBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Only starts the request and returns at once. The IAsyncResult must later go to
        ' EndGetComplianceBuy to get the reply, and callback, if not Nothing, runs when the
        ' response has arrived.
        Return Me.BeginInvoke("GetComplianceBuy", New Object() {complianceBuyId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call started by BeginGetComplianceBuy is still running, and it
        ' rethrows any failure from that call, so errors appear here rather than in the Begin
        ' method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The layout matches the blocking call: index 0 holds the reply string.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetComplianceBuyAsync(ByVal complianceBuyId As Integer)
        ' Passing Nothing as userState means the completion event carries no object that tells
        ' this call apart from other pending GetComplianceBuy calls.
        Me.GetComplianceBuyAsync(complianceBuyId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetComplianceBuyAsync(ByVal complianceBuyId As Integer, ByVal userState As Object)
        ' The handler delegate is built on the first Async call and stored in the field, so every
        ' later call reuses the same delegate instead of creating a new one.
        If (Me.GetComplianceBuyOperationCompleted Is Nothing) Then
            Me.GetComplianceBuyOperationCompleted = AddressOf Me.OnGetComplianceBuyOperationCompleted
        End If
        ' InvokeAsync returns immediately. When the reply or a failure arrives, it calls the
        ' cached delegate with an InvokeCompletedEventArgs, posted to the synchronization context
        ' that was current when this call was made, such as the UI thread of a forms application.
        ' userState travels unchanged to the event.
        Me.InvokeAsync("GetComplianceBuy", New Object() {complianceBuyId}, Me.GetComplianceBuyOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetComplianceBuyOperationCompleted(ByVal arg As Object)
        ' GetComplianceBuyCompletedEvent is the backing field that Visual Basic generates for the
        ' GetComplianceBuyCompleted event. Not binds looser than Is, so the test reads as "a
        ' handler is attached", and it skips the cast and the event args allocation when nobody
        ' listens.
        If (Not (Me.GetComplianceBuyCompletedEvent) Is Nothing) Then
            ' InvokeAsync passes its callback an InvokeCompletedEventArgs typed as Object, so the
            ' cast recovers Results, Error, Cancelled and UserState.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' All four values are copied into the typed event args. When Error is set or Cancelled
            ' is True the call produced no reply, so handlers need to check those first.
            RaiseEvent GetComplianceBuyCompleted(Me, New GetComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetComplianceBuyList(ByVal complianceBuyListId As Integer) As String
        ' The request has the same shape as GetComplianceBuy but uses the GetComplianceBuyList
        ' action: with 7 the body holds a complianceBuyListId element containing 7. Renaming this
        ' method's parameter renames that element on the wire.
        Dim results() As Object = Me.Invoke("GetComplianceBuyList", New Object() {complianceBuyListId})
        ' CType to String turns a Nothing element into Nothing instead of failing, so callers may
        ' get Nothing back.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetComplianceBuyList(ByVal complianceBuyListId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument array must match GetComplianceBuyList's parameters in order and count,
        ' because the operation is described by that method and not by this one.
        Return Me.BeginInvoke("GetComplianceBuyList", New Object() {complianceBuyListId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetComplianceBuyList(ByVal asyncResult As System.IAsyncResult) As String
        ' Call this once for each BeginGetComplianceBuyList; it waits if the reply has not yet
        ' arrived.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetComplianceBuyListAsync(ByVal complianceBuyListId As Integer)
        ' Forwards with Nothing as userState, the only difference from the two-argument overload.
        Me.GetComplianceBuyListAsync(complianceBuyListId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetComplianceBuyListAsync(ByVal complianceBuyListId As Integer, ByVal userState As Object)
        ' The caching works as for GetComplianceBuy, but in a field of its own, so each operation
        ' raises only its own Completed event.
        If (Me.GetComplianceBuyListOperationCompleted Is Nothing) Then
            Me.GetComplianceBuyListOperationCompleted = AddressOf Me.OnGetComplianceBuyListOperationCompleted
        End If
        ' The operation name string must equal the blocking method's name, or InvokeAsync cannot
        ' find the method description that holds the SOAP attributes.
        Me.InvokeAsync("GetComplianceBuyList", New Object() {complianceBuyListId}, Me.GetComplianceBuyListOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetComplianceBuyListOperationCompleted(ByVal arg As Object)
        ' With no subscriber to GetComplianceBuyListCompleted, the reply is dropped once the call
        ' ends.
        If (Not (Me.GetComplianceBuyListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args wrap invokeArgs.Results, whose element 0 is the reply string, as in
            ' the blocking path.
            RaiseEvent GetComplianceBuyListCompleted(Me, New GetComplianceBuyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReturnedComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetReturnedComplianceBuy(ByVal returnedComplianceBuyId As Integer) As String
        ' The element sent is named exactly after the parameter, returnedComplianceBuyId with a
        ' lower-case r, inside a GetReturnedComplianceBuy wrapper.
        Dim results() As Object = Me.Invoke("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId})
        ' Index 0 is the only returned value, since the operation declares no out parameters.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetReturnedComplianceBuy(ByVal returnedComplianceBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the request without waiting; asyncState is handed back unchanged on the
        ' IAsyncResult for the callback to read.
        Return Me.BeginInvoke("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetReturnedComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
        ' Any exception raised while the request ran is rethrown here rather than inside the
        ' callback.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetReturnedComplianceBuyAsync(ByVal returnedComplianceBuyId As Integer)
        ' Forwards with Nothing as userState.
        Me.GetReturnedComplianceBuyAsync(returnedComplianceBuyId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetReturnedComplianceBuyAsync(ByVal returnedComplianceBuyId As Integer, ByVal userState As Object)
        ' The delegate is created only once for this operation and stays in the field for the life
        ' of the proxy instance.
        If (Me.GetReturnedComplianceBuyOperationCompleted Is Nothing) Then
            Me.GetReturnedComplianceBuyOperationCompleted = AddressOf Me.OnGetReturnedComplianceBuyOperationCompleted
        End If
        ' The argument array holds a single element in the same position as the blocking method's
        ' one parameter.
        Me.InvokeAsync("GetReturnedComplianceBuy", New Object() {returnedComplianceBuyId}, Me.GetReturnedComplianceBuyOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetReturnedComplianceBuyOperationCompleted(ByVal arg As Object)
        ' Skips building event args when no handler listens to GetReturnedComplianceBuyCompleted.
        If (Not (Me.GetReturnedComplianceBuyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed or cancelled call still raises the event, with Error or Cancelled set
            ' instead of a usable result.
            RaiseEvent GetReturnedComplianceBuyCompleted(Me, New GetReturnedComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReturnedFIByComplianceBuyReturnedId", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetReturnedFIByComplianceBuyReturnedId(ByVal ReturnedComplianceBuyId As Integer) As Integer
        ' Unlike the neighbouring operations, this parameter begins with a capital R, and Wrapped
        ' style sends it as a ReturnedComplianceBuyId element spelled exactly that way, so the
        ' spelling has to stay in step with the service contract.
        Dim results() As Object = Me.Invoke("GetReturnedFIByComplianceBuyReturnedId", New Object() {ReturnedComplianceBuyId})
        ' The reply is an integer. CType of a Nothing element to Integer gives 0, so a missing
        ' value reads the same as a real 0.
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Function BeginGetReturnedFIByComplianceBuyReturnedId(ByVal ReturnedComplianceBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The operation name passed here is that of the blocking method, whose attributes set the
        ' wire format for this asynchronous call too.
        Return Me.BeginInvoke("GetReturnedFIByComplianceBuyReturnedId", New Object() {ReturnedComplianceBuyId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetReturnedFIByComplianceBuyReturnedId(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same conversion as in the blocking call, so a missing value reads as 0 here as well.
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetReturnedFIByComplianceBuyReturnedIdAsync(ByVal ReturnedComplianceBuyId As Integer)
        ' Forwards with Nothing as userState.
        Me.GetReturnedFIByComplianceBuyReturnedIdAsync(ReturnedComplianceBuyId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetReturnedFIByComplianceBuyReturnedIdAsync(ByVal ReturnedComplianceBuyId As Integer, ByVal userState As Object)
        If (Me.GetReturnedFIByComplianceBuyReturnedIdOperationCompleted Is Nothing) Then
            ' The delegate is created lazily for this operation alone and reused on every later
            ' call.
            Me.GetReturnedFIByComplianceBuyReturnedIdOperationCompleted = AddressOf Me.OnGetReturnedFIByComplianceBuyReturnedIdOperationCompleted
        End If
        ' Only the single integer argument goes in the array; the delegate receives an
        ' InvokeCompletedEventArgs when the call ends.
        Me.InvokeAsync("GetReturnedFIByComplianceBuyReturnedId", New Object() {ReturnedComplianceBuyId}, Me.GetReturnedFIByComplianceBuyReturnedIdOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetReturnedFIByComplianceBuyReturnedIdOperationCompleted(ByVal arg As Object)
        ' No handler on GetReturnedFIByComplianceBuyReturnedIdCompleted means nothing is raised
        ' and the integer reply is discarded.
        If (Not (Me.GetReturnedFIByComplianceBuyReturnedIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args carry Results, whose element 0 is the boxed integer reply.
            RaiseEvent GetReturnedFIByComplianceBuyReturnedIdCompleted(Me, New GetReturnedFIByComplianceBuyReturnedIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReturnedComplianceBuyChecks" & _ 
        "BySerialNo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer) As String
        ' The action URI in the attribute is joined from two literals by &, so it is one
        ' continuous URI ending in GetReturnedComplianceBuyChecksBySerialNo. serialno is an
        ' Integer, so serial numbers above 2147483647 cannot be passed.
        Dim results() As Object = Me.Invoke("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno})
        ' The reply string is returned as received; CType leaves a Nothing element as Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same operation name and argument order as the blocking call.
        Return Me.BeginInvoke("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetReturnedComplianceBuyChecksBySerialNo(ByVal asyncResult As System.IAsyncResult) As String
        ' Must receive the IAsyncResult that BeginGetReturnedComplianceBuyChecksBySerialNo
        ' returned.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetReturnedComplianceBuyChecksBySerialNoAsync(ByVal serialno As Integer)
        ' Forwards with Nothing as userState.
        Me.GetReturnedComplianceBuyChecksBySerialNoAsync(serialno, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetReturnedComplianceBuyChecksBySerialNoAsync(ByVal serialno As Integer, ByVal userState As Object)
        ' The delegate is cached in a field of its own, as with the other operations.
        If (Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted Is Nothing) Then
            Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted = AddressOf Me.OnGetReturnedComplianceBuyChecksBySerialNoOperationCompleted
        End If
        ' Starts the call and returns; completion arrives through the cached delegate.
        Me.InvokeAsync("GetReturnedComplianceBuyChecksBySerialNo", New Object() {serialno}, Me.GetReturnedComplianceBuyChecksBySerialNoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetReturnedComplianceBuyChecksBySerialNoOperationCompleted(ByVal arg As Object)
        ' The event is raised only when a handler is attached.
        If (Not (Me.GetReturnedComplianceBuyChecksBySerialNoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState pass through unchanged, next to the Results array.
            RaiseEvent GetReturnedComplianceBuyChecksBySerialNoCompleted(Me, New GetReturnedComplianceBuyChecksBySerialNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetParticipantId", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetParticipantId() As String
        ' New Object(-1) {} is an empty array, since an upper bound of -1 means zero elements, so
        ' the request body is an empty GetParticipantId wrapper element.
        Dim results() As Object = Me.Invoke("GetParticipantId", New Object(-1) {})
        ' The reply string comes back as element 0, as in the other operations.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetParticipantId(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Takes only the callback and state, because the operation has no parameters.
        Return Me.BeginInvoke("GetParticipantId", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetParticipantId(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for the call if needed and rethrows any failure from it.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetParticipantIdAsync()
        ' Passing Nothing as userState is the only difference from the one-argument overload.
        Me.GetParticipantIdAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetParticipantIdAsync(ByVal userState As Object)
        If (Me.GetParticipantIdOperationCompleted Is Nothing) Then
            ' The delegate is created on first use and reused by later GetParticipantIdAsync
            ' calls.
            Me.GetParticipantIdOperationCompleted = AddressOf Me.OnGetParticipantIdOperationCompleted
        End If
        ' The empty argument array matches the parameterless blocking method.
        Me.InvokeAsync("GetParticipantId", New Object(-1) {}, Me.GetParticipantIdOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetParticipantIdOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetParticipantIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in typed args for GetParticipantIdCompleted subscribers.
            RaiseEvent GetParticipantIdCompleted(Me, New GetParticipantIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMinimumVendorIDLength", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMinimumVendorIDLength() As Integer
        ' No arguments are sent. If the server replies with 6, results(0) holds a boxed Integer 6.
        Dim results() As Object = Me.Invoke("GetMinimumVendorIDLength", New Object(-1) {})
        ' Unboxes the value; a Nothing element would become 0.
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Function BeginGetMinimumVendorIDLength(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Parameterless Begin call; the reply is read back through EndGetMinimumVendorIDLength.
        Return Me.BeginInvoke("GetMinimumVendorIDLength", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetMinimumVendorIDLength(ByVal asyncResult As System.IAsyncResult) As Integer
        ' The converted integer comes from element 0, the same as in the blocking method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetMinimumVendorIDLengthAsync()
        ' Forwards with Nothing as userState.
        Me.GetMinimumVendorIDLengthAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetMinimumVendorIDLengthAsync(ByVal userState As Object)
        If (Me.GetMinimumVendorIDLengthOperationCompleted Is Nothing) Then
            ' Stores the handler once, so repeated calls share one delegate.
            Me.GetMinimumVendorIDLengthOperationCompleted = AddressOf Me.OnGetMinimumVendorIDLengthOperationCompleted
        End If
        ' The empty argument array matches the method's zero parameters.
        Me.InvokeAsync("GetMinimumVendorIDLength", New Object(-1) {}, Me.GetMinimumVendorIDLengthOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetMinimumVendorIDLengthOperationCompleted(ByVal arg As Object)
        ' With no handler on GetMinimumVendorIDLengthCompleted, nothing is raised.
        If (Not (Me.GetMinimumVendorIDLengthCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMinimumVendorIDLengthCompleted(Me, New GetMinimumVendorIDLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveComplianceBuy(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String) As String
        ' The three arguments go in declared order: startDate, description, complianceBuyXml.
        ' complianceBuyXml is a String, so any XML it holds is sent as escaped text inside its
        ' element, not as child elements.
        Dim results() As Object = Me.Invoke("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml})
        ' The server's string reply is returned as element 0.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveComplianceBuy(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array order must stay startDate, description, complianceBuyXml to match the blocking
        ' method's parameters.
        Return Me.BeginInvoke("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any failure raised while the save ran.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveComplianceBuyAsync(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String)
        ' Forwards all three values with Nothing as userState.
        Me.SaveComplianceBuyAsync(startDate, description, complianceBuyXml, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveComplianceBuyAsync(ByVal startDate As Date, ByVal description As String, ByVal complianceBuyXml As String, ByVal userState As Object)
        If (Me.SaveComplianceBuyOperationCompleted Is Nothing) Then
            ' The completion delegate is created on first use.
            Me.SaveComplianceBuyOperationCompleted = AddressOf Me.OnSaveComplianceBuyOperationCompleted
        End If
        ' The same three-element array as in the blocking call, in the same order.
        Me.InvokeAsync("SaveComplianceBuy", New Object() {startDate, description, complianceBuyXml}, Me.SaveComplianceBuyOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveComplianceBuyOperationCompleted(ByVal arg As Object)
        ' Skips raising the event when no handler is attached.
        If (Not (Me.SaveComplianceBuyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers read the reply through the typed args after checking Error and Cancelled.
            RaiseEvent SaveComplianceBuyCompleted(Me, New SaveComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEBTComplianceBuyParticipant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SaveEBTComplianceBuyParticipant(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String, ByVal wicStatus As String, ByVal dob As Date, ByVal stateWicID As String, ByVal houseHoldID As String)
        ' A Sub, because the operation returns no value, so the array that Invoke returns is
        ' ignored and success shows only as no exception. The seven arguments go in order, from
        ' firstName to houseHoldID, with dob sent as a date.
        Me.Invoke("SaveEBTComplianceBuyParticipant", New Object() {firstName, middleInitial, lastName, wicStatus, dob, stateWicID, houseHoldID})
    End Sub
    
    '''<remarks/>
    Public Function BeginSaveEBTComplianceBuyParticipant(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String, ByVal wicStatus As String, ByVal dob As Date, ByVal stateWicID As String, ByVal houseHoldID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin still returns an IAsyncResult, even though the matching End yields no value.
        Return Me.BeginInvoke("SaveEBTComplianceBuyParticipant", New Object() {firstName, middleInitial, lastName, wicStatus, dob, stateWicID, houseHoldID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSaveEBTComplianceBuyParticipant(ByVal asyncResult As System.IAsyncResult)
        ' EndInvoke must still be called to wait for the call and to surface any failure, even
        ' though no value comes back.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveEBTComplianceBuyParticipantAsync(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String, ByVal wicStatus As String, ByVal dob As Date, ByVal stateWicID As String, ByVal houseHoldID As String)
        ' Forwards all seven values with Nothing as userState.
        Me.SaveEBTComplianceBuyParticipantAsync(firstName, middleInitial, lastName, wicStatus, dob, stateWicID, houseHoldID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveEBTComplianceBuyParticipantAsync(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String, ByVal wicStatus As String, ByVal dob As Date, ByVal stateWicID As String, ByVal houseHoldID As String, ByVal userState As Object)
        If (Me.SaveEBTComplianceBuyParticipantOperationCompleted Is Nothing) Then
            ' The delegate is cached for this operation, as with the others.
            Me.SaveEBTComplianceBuyParticipantOperationCompleted = AddressOf Me.OnSaveEBTComplianceBuyParticipantOperationCompleted
        End If
        ' The seven-element array follows the blocking method's parameter order exactly.
        Me.InvokeAsync("SaveEBTComplianceBuyParticipant", New Object() {firstName, middleInitial, lastName, wicStatus, dob, stateWicID, houseHoldID}, Me.SaveEBTComplianceBuyParticipantOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveEBTComplianceBuyParticipantOperationCompleted(ByVal arg As Object)
        ' Raised only when a handler listens to SaveEBTComplianceBuyParticipantCompleted.
        If (Not (Me.SaveEBTComplianceBuyParticipantCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' With no return value there is no typed args class: the plain AsyncCompletedEventArgs
            ' carries only Error, Cancelled and UserState, and invokeArgs.Results is not passed
            ' on.
            RaiseEvent SaveEBTComplianceBuyParticipantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtensionAttribute(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveComplianceBuyList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String) As String
        ' Four arguments go in order: startDate, parentId, isEvent, complianceBuyListXml. An
        ' isEvent of True is written as the text true, and the list XML travels as escaped string
        ' content.
        Dim results() As Object = Me.Invoke("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml})
        ' The reply string from the save is returned as element 0.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveComplianceBuyList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument order must match the four parameters of SaveComplianceBuyList.
        Return Me.BeginInvoke("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveComplianceBuyList(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for the save to finish and rethrows any failure from it.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveComplianceBuyListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String)
        ' Forwards the four values with Nothing as userState.
        Me.SaveComplianceBuyListAsync(startDate, parentId, isEvent, complianceBuyListXml, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveComplianceBuyListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyListXml As String, ByVal userState As Object)
        ' The handler is created once and reused by later SaveComplianceBuyListAsync calls.
        If (Me.SaveComplianceBuyListOperationCompleted Is Nothing) Then
            Me.SaveComplianceBuyListOperationCompleted = AddressOf Me.OnSaveComplianceBuyListOperationCompleted
        End If
        ' Starts the save without blocking; the result arrives through
        ' SaveComplianceBuyListCompleted.
        Me.InvokeAsync("SaveComplianceBuyList", New Object() {startDate, parentId, isEvent, complianceBuyListXml}, Me.SaveComplianceBuyListOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveComplianceBuyListOperationCompleted(ByVal arg As Object)
        ' Builds event args only when a handler is attached.
        If (Not (Me.SaveComplianceBuyListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args hold the Results array, whose element 0 is the reply string, along
            ' with the error, cancellation flag and userState.
            RaiseEvent SaveComplianceBuyListCompleted(Me, New SaveComplianceBuyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class


End Namespace
