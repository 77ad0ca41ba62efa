' Client-side SOAP proxy methods for a vendor services web service, covering violation
' classifications, violation types, violation alerts, denial letters, application receipt and
' action dates. Operations are exposed in up to three calling styles that all funnel into the
' SoapHttpClientProtocol base class: a blocking method over Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based Async method over InvokeAsync whose private
' handler later raises a Completed event. Every style names its operation by the same string, and
' the base class reads the SOAP action, namespaces, wrapped literal binding and compression
' extension from the attributes on the blocking method of that name. Each blocking and End method
' shown returns the first slot of the results array cast to String.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SaveViolationClassificationAsync(ByVal ViolationClassificationXml As String, ByVal userState As Object)
            ' The completion delegate is created only on the first Async call and then kept in the
            ' field, so later calls reuse one callback instead of allocating a new one each time;
            ' the field starting out as Nothing is what triggers the assignment.
            If (Me.SaveViolationClassificationOperationCompleted Is Nothing) Then
                Me.SaveViolationClassificationOperationCompleted = AddressOf Me.OnSaveViolationClassificationOperationCompleted
            End If
            ' InvokeAsync looks up the operation by this name, serializes the single XML string
            ' argument and later passes the outcome to the stored delegate; the base class rejects
            ' a userState that is still in use by another pending call, so callers running several
            ' saves at once need distinct state objects.
            Me.InvokeAsync("SaveViolationClassification", New Object() {ViolationClassificationXml}, Me.SaveViolationClassificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the InvokeAsync call finishes, whether it succeeded or failed, and turns the
        ''' base class's generic completion argument into the operation-specific Completed event.
        ''' </summary>
        Private Sub OnSaveViolationClassificationOperationCompleted(ByVal arg As Object)
            ' SaveViolationClassificationCompletedEvent is the backing delegate Visual Basic
            ' generates for the event; it is Nothing when no handler is attached, and then the
            ' outcome is dropped without building event arguments.
            If (Not (Me.SaveViolationClassificationCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which carries the
                ' results array, any error, the cancelled flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four pieces are forwarded unchanged, so a failed call still raises the event
                ' with Error set rather than throwing on this thread.
                RaiseEvent SaveViolationClassificationCompleted(Me, New SaveViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationClassification(ByVal vViolationClassificationId As String) As String
            ' Invoke blocks until the response arrives; the string must match this method's own
            ' name, because the base class finds the SOAP action, namespaces and extension
            ' attributes on the method of that name. A SOAP fault or transport failure surfaces as
            ' an exception from this line.
            Dim results() As Object = Me.Invoke("GetViolationClassification", New Object() {vViolationClassificationId})
            ' The results array holds the return value first, followed by any out parameters;
            ' CType of a Nothing element yields Nothing, so a null return value comes back as
            ' Nothing instead of failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationClassification(ByVal vViolationClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same call without blocking and returns the IAsyncResult that must later
            ' be handed to EndGetViolationClassification; the callback, if given, runs once the
            ' response is ready.
            Return Me.BeginInvoke("GetViolationClassification", New Object() {vViolationClassificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any fault or transport
            ' error, so errors from the Begin path appear here rather than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationClassificationAsync(ByVal vViolationClassificationId As String)
            ' With Nothing as userState the completion event cannot tell this call apart from
            ' others; use the two-argument overload with a state object when several lookups may
            ' be pending.
            Me.GetViolationClassificationAsync(vViolationClassificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationClassificationAsync(ByVal vViolationClassificationId As String, ByVal userState As Object)
            ' Same one-time delegate setup as the save operation, but with this operation's own
            ' field, so completions of different operations never share a handler.
            If (Me.GetViolationClassificationOperationCompleted Is Nothing) Then
                Me.GetViolationClassificationOperationCompleted = AddressOf Me.OnGetViolationClassificationOperationCompleted
            End If
            ' The identifier is sent exactly as given; nothing here checks it, so an empty or
            ' Nothing id is passed on to the service.
            Me.InvokeAsync("GetViolationClassification", New Object() {vViolationClassificationId}, Me.GetViolationClassificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationClassificationOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody has subscribed to
            ' GetViolationClassificationCompleted.
            If (Not (Me.GetViolationClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' InvokeAsync captures the caller's synchronization context, so on a UI thread
                ' this event is raised back on that thread and handlers can touch controls
                ' directly.
                RaiseEvent GetViolationClassificationCompleted(Me, New GetViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteViolationClassification(ByVal vViolationClassificationId As String) As String
            ' Deletion by identifier uses the same blocking Invoke path; the service's reply
            ' string is returned uninterpreted, so any success or error convention lives in that
            ' string and in the caller.
            Dim results() As Object = Me.Invoke("DeleteViolationClassification", New Object() {vViolationClassificationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteViolationClassification(ByVal vViolationClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndDeleteViolationClassification; each Begin needs exactly one matching
            ' End to collect the reply or the error.
            Return Me.BeginInvoke("DeleteViolationClassification", New Object() {vViolationClassificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            ' A failed delete throws from EndInvoke here instead of returning a value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteViolationClassificationAsync(ByVal vViolationClassificationId As String)
            ' Convenience overload that forwards with Nothing as userState.
            Me.DeleteViolationClassificationAsync(vViolationClassificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteViolationClassificationAsync(ByVal vViolationClassificationId As String, ByVal userState As Object)
            ' The field is tested on every call but assigned only while it is still Nothing.
            If (Me.DeleteViolationClassificationOperationCompleted Is Nothing) Then
                Me.DeleteViolationClassificationOperationCompleted = AddressOf Me.OnDeleteViolationClassificationOperationCompleted
            End If
            ' Completion for a delete reaches OnDeleteViolationClassificationOperationCompleted
            ' and not the handlers of other operations, because each operation keeps its own
            ' delegate field.
            Me.InvokeAsync("DeleteViolationClassification", New Object() {vViolationClassificationId}, Me.DeleteViolationClassificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteViolationClassificationOperationCompleted(ByVal arg As Object)
            ' With no subscribers a finished delete, failed ones included, is silently discarded,
            ' so callers who need to see errors must attach a handler before starting the call.
            If (Not (Me.DeleteViolationClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when the base class's CancelAsync was called with this call's
                ' userState before completion.
                RaiseEvent DeleteViolationClassificationCompleted(Me, New DeleteViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationClassificationItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationClassificationItems() As String
            ' New Object(-1) {} is a zero-length array (upper bound -1), telling Invoke the
            ' operation takes no parameters.
            Dim results() As Object = Me.Invoke("GetViolationClassificationItems", New Object(-1) {})
            ' The whole item list arrives as one string, so any parsing into rows happens in the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationClassificationItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call, mirroring its empty
            ' parameter list.
            Return Me.BeginInvoke("GetViolationClassificationItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationClassificationItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the item list string, or rethrows the error of the call started by
            ' BeginGetViolationClassificationItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationClassificationItemsAsync()
            ' Forwards with Nothing as userState.
            Me.GetViolationClassificationItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationClassificationItemsAsync(ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.GetViolationClassificationItemsOperationCompleted Is Nothing) Then
                Me.GetViolationClassificationItemsOperationCompleted = AddressOf Me.OnGetViolationClassificationItemsOperationCompleted
            End If
            ' With no arguments, only the operation name and the stored delegate distinguish this
            ' request from the others.
            Me.InvokeAsync("GetViolationClassificationItems", New Object(-1) {}, Me.GetViolationClassificationItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationClassificationItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and no arguments are built, when no handler is attached to
            ' GetViolationClassificationItemsCompleted.
            If (Not (Me.GetViolationClassificationItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationClassificationItemsCompleted(Me, New GetViolationClassificationItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationTypes() As String
            ' Takes no filter argument and returns the service's reply as one string, leaving any
            ' parsing to the caller.
            Dim results() As Object = Me.Invoke("GetViolationTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetViolationTypes; finish it with EndGetViolationTypes using
            ' the returned IAsyncResult.
            Return Me.BeginInvoke("GetViolationTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call, otherwise returns the first result as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationTypesAsync()
            ' Forwards with Nothing as userState.
            Me.GetViolationTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationTypesAsync(ByVal userState As Object)
            ' Stores this operation's completion delegate the first time the Async path is used.
            If (Me.GetViolationTypesOperationCompleted Is Nothing) Then
                Me.GetViolationTypesOperationCompleted = AddressOf Me.OnGetViolationTypesOperationCompleted
            End If
            ' The zero-length argument array matches the blocking method's empty parameter list.
            Me.InvokeAsync("GetViolationTypes", New Object(-1) {}, Me.GetViolationTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationTypesOperationCompleted(ByVal arg As Object)
            ' Skips the event when it has no subscribers.
            If (Not (Me.GetViolationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied as received, so handlers must check
                ' Error before relying on the results.
                RaiseEvent GetViolationTypesCompleted(Me, New GetViolationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolationTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveViolationTypes(ByVal ds As System.Data.DataSet) As String
            ' The DataSet is written through its IXmlSerializable support, which includes its
            ' schema and a diffgram of row states; rows marked with Delete therefore travel as
            ' deletions, while rows taken out with Remove, or changes cleared by AcceptChanges
            ' beforehand, do not reach the service as changes.
            Dim results() As Object = Me.Invoke("SaveViolationTypes", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveViolationTypes(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same single-element argument array as the blocking call, so the service
            ' receives identical XML through either path.
            Return Me.BeginInvoke("SaveViolationTypes", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveViolationTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's reply string for the save, or rethrows the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveViolationTypesAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with Nothing as userState, so overlapping saves from this overload cannot
            ' be told apart in the completion event.
            Me.SaveViolationTypesAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveViolationTypesAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' One-time creation of the save's completion delegate.
            If (Me.SaveViolationTypesOperationCompleted Is Nothing) Then
                Me.SaveViolationTypesOperationCompleted = AddressOf Me.OnSaveViolationTypesOperationCompleted
            End If
            ' Only the reply string comes back; the DataSet passed in is not updated by this proxy
            ' with anything from the service.
            Me.InvokeAsync("SaveViolationTypes", New Object() {ds}, Me.SaveViolationTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveViolationTypesOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is listening.
            If (Not (Me.SaveViolationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed save is reported only through Error on these arguments.
                RaiseEvent SaveViolationTypesCompleted(Me, New SaveViolationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ViolationIsAssigned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function ViolationIsAssigned(ByVal Category As String, ByVal ViolationTypeID As String) As String
            ' Category and ViolationTypeID go into the array in parameter order, and the
            ' serializer pairs array positions with the attributed method's parameters; swapping
            ' them would send each value under the other's element name, for example category "A"
            ' and type "5" arriving as category "5" and type "A".
            Dim results() As Object = Me.Invoke("ViolationIsAssigned", New Object() {Category, ViolationTypeID})
            ' The answer is a string, not a Boolean, so the caller must interpret its text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginViolationIsAssigned(ByVal Category As String, ByVal ViolationTypeID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array in the same order as the blocking call.
            Return Me.BeginInvoke("ViolationIsAssigned", New Object() {Category, ViolationTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndViolationIsAssigned(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ViolationIsAssignedAsync(ByVal Category As String, ByVal ViolationTypeID As String)
            ' Forwards both values with Nothing as userState.
            Me.ViolationIsAssignedAsync(Category, ViolationTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ViolationIsAssignedAsync(ByVal Category As String, ByVal ViolationTypeID As String, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.ViolationIsAssignedOperationCompleted Is Nothing) Then
                Me.ViolationIsAssignedOperationCompleted = AddressOf Me.OnViolationIsAssignedOperationCompleted
            End If
            ' The argument order here must stay the same as in the blocking method.
            Me.InvokeAsync("ViolationIsAssigned", New Object() {Category, ViolationTypeID}, Me.ViolationIsAssignedOperationCompleted, userState)
        End Sub
        
        Private Sub OnViolationIsAssignedOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.ViolationIsAssignedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the reply, error, cancellation flag and userState exactly as the
                ' base class reported them.
                RaiseEvent ViolationIsAssignedCompleted(Me, New ViolationIsAssignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMaxViolationType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaxViolationType(ByVal vCategory As String) As String
            ' Queries by category alone; the reply stays a string here, so any numeric comparison
            ' or increment is done by the caller after parsing it.
            Dim results() As Object = Me.Invoke("GetMaxViolationType", New Object() {vCategory})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxViolationType(ByVal vCategory As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndGetMaxViolationType.
            Return Me.BeginInvoke("GetMaxViolationType", New Object() {vCategory}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxViolationType(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaxViolationTypeAsync(ByVal vCategory As String)
            ' Forwards with Nothing as userState.
            Me.GetMaxViolationTypeAsync(vCategory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaxViolationTypeAsync(ByVal vCategory As String, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.GetMaxViolationTypeOperationCompleted Is Nothing) Then
                Me.GetMaxViolationTypeOperationCompleted = AddressOf Me.OnGetMaxViolationTypeOperationCompleted
            End If
            ' Sends the category exactly as given, without checks.
            Me.InvokeAsync("GetMaxViolationType", New Object() {vCategory}, Me.GetMaxViolationTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaxViolationTypeOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is subscribed.
            If (Not (Me.GetMaxViolationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw outcome; Error must be checked first.
                RaiseEvent GetMaxViolationTypeCompleted(Me, New GetMaxViolationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationAlertbyVendorId", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationAlertbyVendorId(ByVal vVendorId As String) As String
            ' Looks up alerts by vendor id passed as a string; the id is not validated or
            ' converted here.
            Dim results() As Object = Me.Invoke("GetViolationAlertbyVendorId", New Object() {vVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationAlertbyVendorId(ByVal vVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndGetViolationAlertbyVendorId.
            Return Me.BeginInvoke("GetViolationAlertbyVendorId", New Object() {vVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationAlertbyVendorId(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the alert reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyVendorIdAsync(ByVal vVendorId As String)
            ' Forwards with Nothing as userState.
            Me.GetViolationAlertbyVendorIdAsync(vVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyVendorIdAsync(ByVal vVendorId As String, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.GetViolationAlertbyVendorIdOperationCompleted Is Nothing) Then
                Me.GetViolationAlertbyVendorIdOperationCompleted = AddressOf Me.OnGetViolationAlertbyVendorIdOperationCompleted
            End If
            ' One vendor id per request; several vendors need several calls, each with its own
            ' userState if run at once.
            Me.InvokeAsync("GetViolationAlertbyVendorId", New Object() {vVendorId}, Me.GetViolationAlertbyVendorIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationAlertbyVendorIdOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetViolationAlertbyVendorIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the reply, error, cancellation flag and userState as reported.
                RaiseEvent GetViolationAlertbyVendorIdCompleted(Me, New GetViolationAlertbyVendorIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFirstDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFirstDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String) As String
            ' The four values are boxed into the array in parameter order, a Date, an Integer, a
            ' Boolean and a String, each written as its XML schema type; for example startDate,
            ' 42, True and the letter text become four child elements in that order under the
            ' wrapper element.
            Dim results() As Object = Me.Invoke("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFirstDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same order as the blocking call so both paths send
            ' identical requests.
            Return Me.BeginInvoke("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFirstDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFirstDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String)
            ' Forwards all four values with Nothing as userState.
            Me.SaveFirstDenialLetterReturnedAsync(startDate, parentId, isEvent, firstDeniaLetterReturned, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFirstDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.SaveFirstDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.SaveFirstDenialLetterReturnedOperationCompleted = AddressOf Me.OnSaveFirstDenialLetterReturnedOperationCompleted
            End If
            ' The value-type arguments are boxed when the array is built, so later changes to the
            ' caller's variables do not affect this request.
            Me.InvokeAsync("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned}, Me.SaveFirstDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFirstDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is subscribed.
            If (Not (Me.SaveFirstDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed save is reported only through Error on these arguments.
                RaiseEvent SaveFirstDenialLetterReturnedCompleted(Me, New SaveFirstDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetApplicationReceived", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetApplicationReceived(ByVal applicationId As Integer) As String
            ' The id is an Integer boxed into the array and written as an XML int, so only values
            ' in the Integer range can be sent.
            Dim results() As Object = Me.Invoke("GetApplicationReceived", New Object() {applicationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetApplicationReceived(ByVal applicationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndGetApplicationReceived.
            Return Me.BeginInvoke("GetApplicationReceived", New Object() {applicationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetApplicationReceived(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetApplicationReceivedAsync(ByVal applicationId As Integer)
            ' Forwards with Nothing as userState.
            Me.GetApplicationReceivedAsync(applicationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetApplicationReceivedAsync(ByVal applicationId As Integer, ByVal userState As Object)
            ' One-time creation of this operation's completion delegate.
            If (Me.GetApplicationReceivedOperationCompleted Is Nothing) Then
                Me.GetApplicationReceivedOperationCompleted = AddressOf Me.OnGetApplicationReceivedOperationCompleted
            End If
            ' Sends the application id exactly as given.
            Me.InvokeAsync("GetApplicationReceived", New Object() {applicationId}, Me.GetApplicationReceivedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetApplicationReceivedOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetApplicationReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the reply, error, cancellation flag and userState as reported.
                RaiseEvent GetApplicationReceivedCompleted(Me, New GetApplicationReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetActionDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetActionDates() As String
            ' Takes no arguments, so the zero-length array built with upper bound -1 is what
            ' Invoke receives.
            Dim results() As Object = Me.Invoke("GetActionDates", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetActionDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same empty argument array; finish it with
            ' EndGetActionDates.
            Return Me.BeginInvoke("GetActionDates", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetActionDates(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, otherwise returns the action dates as one string for the caller
            ' to parse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetActionDatesAsync()
            ' Forwards with Nothing as userState.
            Me.GetActionDatesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetActionDatesAsync(ByVal userState As Object)
            ' Assigns this operation's completion delegate only while the field is still Nothing.
            If (Me.GetActionDatesOperationCompleted Is Nothing) Then
                Me.GetActionDatesOperationCompleted = AddressOf Me.OnGetActionDatesOperationCompleted
            End If
            ' Starts the call in the background; the outcome is delivered to the stored delegate.
            Me.InvokeAsync("GetActionDates", New Object(-1) {}, Me.GetActionDatesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
