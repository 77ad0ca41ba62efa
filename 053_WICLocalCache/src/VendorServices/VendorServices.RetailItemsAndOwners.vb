' Client-side SOAP proxy members for a vendor web service, with most remote operations offered in
' three forms: a blocking call, an IAsyncResult Begin/End pair, and an event-based Async overload
' pair that reports through a Completed event. Every form passes the operation name as a string
' and its arguments as an Object array, in declaration order, to the SoapHttpClientProtocol base
' (Invoke, BeginInvoke/EndInvoke, InvokeAsync), and reads the reply from element 0 of the returned
' array. The Async path caches one SendOrPostCallback per operation in an instance field. The
' matching private On...OperationCompleted method turns the library's InvokeCompletedEventArgs
' into operation-specific event arguments. A Begin call must be finished by its End call on the
' same proxy, while Async results reach a caller only through a handler attached before the reply
' arrives.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetPreviousVendorPriceLists(ByVal vendorId As String, ByVal pricelistdate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns without waiting for the reply. The IAsyncResult it returns must
            ' later go to EndGetPreviousVendorPriceLists on this same proxy to obtain the result
            ' or the exception. The Date argument is serialized as an xs:dateTime element.
            Return Me.BeginInvoke("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPreviousVendorPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request finishes if it is still running. Any SOAP fault
            ' or transport error from the call is rethrown here, not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply array holds the return value first, then any out parameters. This
            ' operation has none, so only element 0 is read, and CType turns a Nothing element
            ' into a Nothing string rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPreviousVendorPriceListsAsync(ByVal vendorId As String, ByVal pricelistdate As Date)
            ' With Nothing as userState, only one such call can be outstanding on this proxy. The
            ' library rejects a second call that starts before the first completes and reuses the
            ' same state, so parallel callers need the overload with a distinct userState.
            Me.GetPreviousVendorPriceListsAsync(vendorId, pricelistdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPreviousVendorPriceListsAsync(ByVal vendorId As String, ByVal pricelistdate As Date, ByVal userState As Object)
            ' The completion delegate is built on first use and then reused for the life of the
            ' proxy, so later calls allocate no new callback.
            If (Me.GetPreviousVendorPriceListsOperationCompleted Is Nothing) Then
                Me.GetPreviousVendorPriceListsOperationCompleted = AddressOf Me.OnGetPreviousVendorPriceListsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The completion delegate,
            ' and with it the Completed event, therefore runs on that context, such as a forms UI
            ' thread, rather than on an I/O thread.
            Me.InvokeAsync("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate}, Me.GetPreviousVendorPriceListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the library's InvokeCompletedEventArgs boxed as Object, because
        ''' SendOrPostCallback carries only an Object.
        ''' </summary>
        Private Sub OnGetPreviousVendorPriceListsOperationCompleted(ByVal arg As Object)
            ' This tests the event's backing delegate, which is Nothing while no handler is
            ' attached. With no handler, the reply and any error are dropped without notice.
            If (Not (Me.GetPreviousVendorPriceListsCompletedEvent) Is Nothing) Then
                ' Any argument that is not InvokeCompletedEventArgs would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. On failure Error
                ' is set and Results carries no reply, so handlers should check Error before
                ' reading the result.
                RaiseEvent GetPreviousVendorPriceListsCompleted(Me, New GetPreviousVendorPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SubmitEmailJob", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SubmitEmailJob(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String) As String
            ' Invoke blocks the calling thread until the reply arrives or the proxy's Timeout
            ' elapses. It throws SoapException for a server fault and WebException for a transport
            ' failure. With wrapped literal style, the three strings are written as child elements
            ' named after the parameters, so renaming a parameter changes the message; the port
            ' travels as text, unchecked here.
            Dim results() As Object = Me.Invoke("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml})
            ' The reply string is returned as is, with no parsing or status check on the client.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSubmitEmailJob(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string must match the attributed SubmitEmailJob method, because
            ' the library looks up the SOAP action and namespaces by that name for the Begin and
            ' Async forms as well.
            Return Me.BeginInvoke("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSubmitEmailJob(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSubmitEmailJob on this proxy. Calling End
            ' right after Begin simply blocks, which gains no concurrency.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is extracted the same way as in the blocking form, so both paths yield the
            ' same string for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SubmitEmailJobAsync(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String)
            ' Forwards with Nothing as userState, so a Completed handler cannot tell which of
            ' several submissions has finished.
            Me.SubmitEmailJobAsync(pSMTPServer, pSMTPPort, pMailMessageXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SubmitEmailJobAsync(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String, ByVal userState As Object)
            ' The lazy assignment is not locked. Two threads making their first call together may
            ' each assign a delegate, and both delegates target the same method.
            If (Me.SubmitEmailJobOperationCompleted Is Nothing) Then
                Me.SubmitEmailJobOperationCompleted = AddressOf Me.OnSubmitEmailJobOperationCompleted
            End If
            ' Array position, not variable name, decides which value fills which parameter, so the
            ' order must match the synchronous signature.
            Me.InvokeAsync("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml}, Me.SubmitEmailJobOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each SubmitEmailJobAsync call, whether the request succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnSubmitEmailJobOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitEmailJobCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new SubmitEmailJobCompletedEventArgs is built for each completion and wraps
                ' the raw result array.
                RaiseEvent SubmitEmailJobCompleted(Me, New SubmitEmailJobCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRetailItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRetailItems() As System.Data.DataTable
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives length 0. That
            ' matches an operation with no parameters, so the request body is just the empty
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetRetailItems", New Object(-1) {})
            ' The DataTable is rebuilt from the reply, including its schema. A reply element of
            ' any other type makes CType throw InvalidCastException.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRetailItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' There are no arguments to pack. The callback and asyncState are passed through, and
            ' asyncState comes back in IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetRetailItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRetailItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Exceptions from the request surface here, for example a timeout or a server fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Each reply is deserialized into a new DataTable, so tables from separate calls share
            ' no rows.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRetailItemsAsync()
            ' Nothing as userState carries the same one-outstanding-call limit as the other
            ' single-state overloads.
            Me.GetRetailItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRetailItemsAsync(ByVal userState As Object)
            ' Once set, the field keeps its delegate, so every later GetRetailItemsAsync call
            ' completes through OnGetRetailItemsOperationCompleted.
            If (Me.GetRetailItemsOperationCompleted Is Nothing) Then
                Me.GetRetailItemsOperationCompleted = AddressOf Me.OnGetRetailItemsOperationCompleted
            End If
            ' With no parameters the request content is fixed, and only userState tells concurrent
            ' calls apart in the completion event.
            Me.InvokeAsync("GetRetailItems", New Object(-1) {}, Me.GetRetailItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRetailItemsOperationCompleted(ByVal arg As Object)
            ' The handler check happens at completion time, so a handler attached after the reply
            ' arrives misses that reply.
            If (Not (Me.GetRetailItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole result array is handed to the event arguments, not only the table.
                RaiseEvent GetRetailItemsCompleted(Me, New GetRetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveRetailItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRetailItems(ByVal ChangedRecords As System.Data.DataTable) As System.Data.DataTable
            ' The table is serialized with its schema and row data. A DataTable whose TableName is
            ' not set cannot be serialized, so the call fails before reaching the service.
            Dim results() As Object = Me.Invoke("SaveRetailItems", New Object() {ChangedRecords})
            ' The service answers with another DataTable, not a count or a flag. Callers must not
            ' assume it is the same object as ChangedRecords.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRetailItems(ByVal ChangedRecords As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single-element argument array as SaveRetailItems, so the TableName
            ' rule applies here as well.
            Return Me.BeginInvoke("SaveRetailItems", New Object() {ChangedRecords}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRetailItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Any failure from the save, including a server fault, is raised here rather than in
            ' BeginSaveRetailItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRetailItemsAsync(ByVal ChangedRecords As System.Data.DataTable)
            ' Forwards with Nothing as userState, so the completion event cannot be matched to a
            ' particular table.
            Me.SaveRetailItemsAsync(ChangedRecords, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRetailItemsAsync(ByVal ChangedRecords As System.Data.DataTable, ByVal userState As Object)
            If (Me.SaveRetailItemsOperationCompleted Is Nothing) Then
                Me.SaveRetailItemsOperationCompleted = AddressOf Me.OnSaveRetailItemsOperationCompleted
            End If
            ' The result table arrives later through SaveRetailItemsCompleted and is never a
            ' return value of this Sub.
            Me.InvokeAsync("SaveRetailItems", New Object() {ChangedRecords}, Me.SaveRetailItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRetailItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRetailItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync was called with this call's userState. Error
                ' and Results should then be ignored.
                RaiseEvent SaveRetailItemsCompleted(Me, New SaveRetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOwner(ByVal OwnerID As Integer) As String
            ' OwnerID is sent as an xs:int element. Zero, negative and any other Integer values go
            ' out without a client-side check.
            Dim results() As Object = Me.Invoke("GetOwner", New Object() {OwnerID})
            ' The owner comes back as a single string, not a typed object, so callers parse it
            ' themselves.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOwner(ByVal OwnerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer is boxed into the argument array before BeginInvoke serializes it.
            Return Me.BeginInvoke("GetOwner", New Object() {OwnerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOwner(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing element yields a Nothing string here, so callers should expect Nothing as
            ' well as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOwnerAsync(ByVal OwnerID As Integer)
            Me.GetOwnerAsync(OwnerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOwnerAsync(ByVal OwnerID As Integer, ByVal userState As Object)
            If (Me.GetOwnerOperationCompleted Is Nothing) Then
                Me.GetOwnerOperationCompleted = AddressOf Me.OnGetOwnerOperationCompleted
            End If
            ' Several owners can be fetched in parallel only by giving each call its own
            ' userState. That state is also how a handler matches a reply to its OwnerID.
            Me.InvokeAsync("GetOwner", New Object() {OwnerID}, Me.GetOwnerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOwnerOperationCompleted(ByVal arg As Object)
            ' Runs on the synchronization context captured when GetOwnerAsync was called.
            If (Not (Me.GetOwnerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOwnerCompleted(Me, New GetOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOwners", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOwners() As String
            ' No filter is sent, so the reply carries every owner the service returns, in one
            ' string.
            Dim results() As Object = Me.Invoke("GetOwners", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOwners(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array again signals that the operation takes no parameters.
            Return Me.BeginInvoke("GetOwners", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOwners(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string is returned unparsed, exactly as the blocking GetOwners would return it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOwnersAsync()
            Me.GetOwnersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOwnersAsync(ByVal userState As Object)
            ' The cached delegate is shared by every GetOwnersAsync call on this proxy.
            If (Me.GetOwnersOperationCompleted Is Nothing) Then
                Me.GetOwnersOperationCompleted = AddressOf Me.OnGetOwnersOperationCompleted
            End If
            Me.InvokeAsync("GetOwners", New Object(-1) {}, Me.GetOwnersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOwnersOperationCompleted(ByVal arg As Object)
            ' Without a handler the fetched owner list is discarded.
            If (Not (Me.GetOwnersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOwnersCompleted(Me, New GetOwnersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOwner(ByVal OwnerXML As String) As String
            ' OwnerXML travels as an ordinary string element, so its markup is escaped inside the
            ' SOAP body rather than embedded as XML. The service has to parse it back.
            Dim results() As Object = Me.Invoke("SaveOwner", New Object() {OwnerXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOwner(ByVal OwnerXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same escaping applies here, and the XML text is not checked on the client before
            ' sending.
            Return Me.BeginInvoke("SaveOwner", New Object() {OwnerXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOwner(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is text produced by the service. No client-side meaning is attached to it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOwnerAsync(ByVal OwnerXML As String)
            Me.SaveOwnerAsync(OwnerXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOwnerAsync(ByVal OwnerXML As String, ByVal userState As Object)
            If (Me.SaveOwnerOperationCompleted Is Nothing) Then
                Me.SaveOwnerOperationCompleted = AddressOf Me.OnSaveOwnerOperationCompleted
            End If
            ' The XML string is the only argument. Completion is reported through
            ' SaveOwnerCompleted.
            Me.InvokeAsync("SaveOwner", New Object() {OwnerXML}, Me.SaveOwnerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOwnerOperationCompleted(ByVal arg As Object)
            ' The test reads the event's current handlers at completion time.
            If (Not (Me.SaveOwnerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOwnerCompleted(Me, New SaveOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOwners", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOwners(ByVal OwnersXML As String) As String
            ' Same shape as SaveOwner, but one string carries a batch, so a single round trip
            ' replaces one SaveOwner call per owner.
            Dim results() As Object = Me.Invoke("SaveOwners", New Object() {OwnersXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOwners(ByVal OwnersXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The batch string is sent unchanged. Its size is limited only by what the transport
            ' and service accept.
            Return Me.BeginInvoke("SaveOwners", New Object() {OwnersXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOwners(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors in the batch surface only if the service raises a fault. Otherwise they come
            ' back inside this string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOwnersAsync(ByVal OwnersXML As String)
            Me.SaveOwnersAsync(OwnersXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOwnersAsync(ByVal OwnersXML As String, ByVal userState As Object)
            If (Me.SaveOwnersOperationCompleted Is Nothing) Then
                Me.SaveOwnersOperationCompleted = AddressOf Me.OnSaveOwnersOperationCompleted
            End If
            ' A single userState covers the whole batch, because the batch is one request.
            Me.InvokeAsync("SaveOwners", New Object() {OwnersXML}, Me.SaveOwnersOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOwnersOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOwnersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error set here means the whole request failed, not one owner within it.
                RaiseEvent SaveOwnersCompleted(Me, New SaveOwnersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteOwner(ByVal OwnerID As Integer) As String
            ' Removes by ID only. The returned string is whatever the service reports, and no
            ' client-side error occurs unless the call itself fails.
            Dim results() As Object = Me.Invoke("DeleteOwner", New Object() {OwnerID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOwner(ByVal OwnerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The ID is boxed into the argument array. Deleting the same ID twice sends two
            ' identical requests.
            Return Me.BeginInvoke("DeleteOwner", New Object() {OwnerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOwner(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is returned without interpretation, whether the owner existed or not.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOwnerAsync(ByVal OwnerID As Integer)
            Me.DeleteOwnerAsync(OwnerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOwnerAsync(ByVal OwnerID As Integer, ByVal userState As Object)
            If (Me.DeleteOwnerOperationCompleted Is Nothing) Then
                Me.DeleteOwnerOperationCompleted = AddressOf Me.OnDeleteOwnerOperationCompleted
            End If
            ' Using the OwnerID as userState is one way to let the Completed handler know which
            ' owner was deleted.
            Me.InvokeAsync("DeleteOwner", New Object() {OwnerID}, Me.DeleteOwnerOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOwnerOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteOwnerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DeleteOwnerCompletedEventArgs receives the raw results together with the
                ' error and cancel flags.
                RaiseEvent DeleteOwnerCompleted(Me, New DeleteOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMailMergeData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMailMergeData(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object) As String
            ' The six values are sent in exactly this order. The five list-like arguments go as
            ' plain strings with no client-side formatting. pUseSingleTableView, typed Object, is
            ' written with an xsi:type attribute so the service sees its runtime type, which must
            ' be a type the XmlSerializer can write, such as Boolean.
            Dim results() As Object = Me.Invoke("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMailMergeData(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array matches GetMailMergeData position for position, so reordering
            ' parameters in one form but not the other would send values to the wrong slots.
            Return Me.BeginInvoke("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMailMergeData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The merge data comes back as one string, which the caller must interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMailMergeDataAsync(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object)
            ' The six values are forwarded unchanged, with Nothing as userState.
            Me.GetMailMergeDataAsync(pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMailMergeDataAsync(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            If (Me.GetMailMergeDataOperationCompleted Is Nothing) Then
                Me.GetMailMergeDataOperationCompleted = AddressOf Me.OnGetMailMergeDataOperationCompleted
            End If
            ' The Object-typed argument is serialized when the request is written, so an
            ' unsupported runtime type shows up as Error in the completion event.
            Me.InvokeAsync("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView}, Me.GetMailMergeDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMailMergeDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMailMergeDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context, like every other completion
                ' event in this class.
                RaiseEvent GetMailMergeDataCompleted(Me, New GetMailMergeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDefaultFoodPackageReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodPackageReportData() As String
            ' There are no arguments, so the empty array is sent and the report data returns as a
            ' single string.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPackageReportData", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultFoodPackageReportData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes callback and asyncState straight to BeginInvoke.
            Return Me.BeginInvoke("GetDefaultFoodPackageReportData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultFoodPackageReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodPackageReportDataAsync()
            ' Nothing as userState limits this operation to one outstanding Async call per proxy.
            Me.GetDefaultFoodPackageReportDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDefaultFoodPackageReportDataAsync(ByVal userState As Object)
            If (Me.GetDefaultFoodPackageReportDataOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPackageReportDataOperationCompleted = AddressOf Me.OnGetDefaultFoodPackageReportDataOperationCompleted
            End If
            ' Concurrent report requests need distinct userState objects.
            Me.InvokeAsync("GetDefaultFoodPackageReportData", New Object(-1) {}, Me.GetDefaultFoodPackageReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDefaultFoodPackageReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPackageReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The report data reaches the handler only through these event arguments.
                RaiseEvent GetDefaultFoodPackageReportDataCompleted(Me, New GetDefaultFoodPackageReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOccurence", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteOccurence(ByVal pOccurenceId As Integer) As String
            ' pOccurenceId is boxed and sent as the only argument, and the reply string is
            ' returned as is.
            Dim results() As Object = Me.Invoke("DeleteOccurence", New Object() {pOccurenceId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOccurence(ByVal pOccurenceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult signals completion through IsCompleted and AsyncWaitHandle, and the
            ' callback, if given, is invoked when the reply arrives.
            Return Me.BeginInvoke("DeleteOccurence", New Object() {pOccurenceId}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
