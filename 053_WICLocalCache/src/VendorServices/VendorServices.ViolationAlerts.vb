' Calls the VendorServices SOAP web service for operations on violation types, violation alerts,
' compliance buys and action dates, each offered in three calling styles built on
' SoapHttpClientProtocol. The synchronous method passes the proxy method's name and an argument
' array to Invoke, blocks, and casts element 0 of the returned array to the declared type. The
' Begin/End pair splits that same exchange across BeginInvoke and EndInvoke, linked by the
' IAsyncResult. The Async overloads go through InvokeAsync, which later calls a private handler
' that wraps the outcome in that operation's event args and raises its Completed event. Each
' operation keeps one lazily created completion delegate field, and its short Async overload
' forwards to the full one with a Nothing user state.
Option Strict On
Option Explicit On


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndSaveViolationTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a SaveViolationTypes call started through BeginInvoke. EndInvoke waits if
            ' the response has not arrived yet, and any SOAP fault or transport error from the
            ' request is thrown here rather than in the Begin call or its callback. The operation
            ' has no ByRef parameters, so the results array holds only the return value, at index
            ' 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Option Strict requires this explicit conversion from Object; a Nothing element comes
            ' back as Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveViolationTypesAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with a Nothing user state, so SaveViolationTypesCompleted reports UserState
            ' as Nothing and that value cannot tell such calls apart from one another.
            Me.SaveViolationTypesAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveViolationTypesAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is built only on the first event-based call and then kept in
            ' the field, so every later call reuses the same delegate and every pending
            ' SaveViolationTypes call ends in the same handler.
            If (Me.SaveViolationTypesOperationCompleted Is Nothing) Then
                Me.SaveViolationTypesOperationCompleted = AddressOf Me.OnSaveViolationTypesOperationCompleted
            End If
            ' The DataSet is the only element of the argument array. InvokeAsync returns at once,
            ' and the handler runs when the response or an error arrives, posted through the
            ' SynchronizationContext captured at this call; in a Windows Forms app that is the UI
            ' thread.
            Me.InvokeAsync("SaveViolationTypes", New Object() {ds}, Me.SaveViolationTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each completed SaveViolationTypes request started through InvokeAsync,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSaveViolationTypesOperationCompleted(ByVal arg As Object)
            ' This tests the implicit backing field of the SaveViolationTypesCompleted event. When
            ' no handler is attached, no event args are built and the outcome, including any
            ' error, is not reported anywhere.
            If (Not (Me.SaveViolationTypesCompletedEvent) Is Nothing) Then
                ' The base class passes its completion callback an InvokeCompletedEventArgs; an
                ' argument of any other type would make this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the
                ' operation's own event args. Nothing is retried here, so a handler has to check
                ' Error and Cancelled itself.
                RaiseEvent SaveViolationTypesCompleted(Me, New SaveViolationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ViolationIsAssigned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ViolationIsAssigned(ByVal Category As String, ByVal ViolationTypeID As String) As String
            ' Sends Category and then ViolationTypeID. With the wrapped document style, the array
            ' is matched to the method's parameters by position, so reordering the signature
            ' without reordering this array would send each value under the other's element name.
            ' Invoke blocks until the response has been parsed and throws a SoapException when the
            ' server returns a fault.
            Dim results() As Object = Me.Invoke("ViolationIsAssigned", New Object() {Category, ViolationTypeID})
            ' Returns the string exactly as the service sent it. The proxy neither parses nor
            ' validates it, so its meaning is defined by the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginViolationIsAssigned(ByVal Category As String, ByVal ViolationTypeID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same exchange without blocking. The callback runs on a worker thread when
            ' the response arrives, and asyncState can be read back from the returned
            ' IAsyncResult. The caller must later pass that IAsyncResult to EndViolationIsAssigned
            ' to get the answer or the exception.
            Return Me.BeginInvoke("ViolationIsAssigned", New Object() {Category, ViolationTypeID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndViolationIsAssigned(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors raised while the request was in flight surface from this call, not from
            ' BeginViolationIsAssigned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ViolationIsAssignedAsync(ByVal Category As String, ByVal ViolationTypeID As String)
            ' Convenience overload: forwards both arguments with no user state.
            Me.ViolationIsAssignedAsync(Category, ViolationTypeID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ViolationIsAssignedAsync(ByVal Category As String, ByVal ViolationTypeID As String, ByVal userState As Object)
            ' The field stays Nothing until the first event-based ViolationIsAssigned call;
            ' nothing here ever clears it again.
            If (Me.ViolationIsAssignedOperationCompleted Is Nothing) Then
                Me.ViolationIsAssignedOperationCompleted = AddressOf Me.OnViolationIsAssignedOperationCompleted
            End If
            ' Both strings go into the array in declared order. userState travels with the request
            ' and comes back unchanged as UserState in ViolationIsAssignedCompleted, which is how
            ' a handler can match a result to the call that produced it.
            Me.InvokeAsync("ViolationIsAssigned", New Object() {Category, ViolationTypeID}, Me.ViolationIsAssignedOperationCompleted, userState)
        End Sub
        
        Private Sub OnViolationIsAssignedOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to ViolationIsAssignedCompleted, the handler returns
            ' without creating event args and the result is discarded.
            If (Not (Me.ViolationIsAssignedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ViolationIsAssignedCompleted(Me, New ViolationIsAssignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMaxViolationType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaxViolationType(ByVal vCategory As String) As String
            ' Takes one category string. The attributes list CompressionSoapExtensionAttribute
            ' after the SOAP method attribute rather than before it; declaration order of
            ' attributes carries no meaning, so the call behaves like the others.
            Dim results() As Object = Me.Invoke("GetMaxViolationType", New Object() {vCategory})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxViolationType(ByVal vCategory As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke finds the SOAP settings by this name string, which is the proxy method's
            ' name. The string must therefore stay identical to the attributed
            ' GetMaxViolationType, or the call cannot be matched to its attributes.
            Return Me.BeginInvoke("GetMaxViolationType", New Object() {vCategory}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxViolationType(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the request is thrown here. A successful call yields a one-element
            ' array holding the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaxViolationTypeAsync(ByVal vCategory As String)
            ' Forwards vCategory with a Nothing user state.
            Me.GetMaxViolationTypeAsync(vCategory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaxViolationTypeAsync(ByVal vCategory As String, ByVal userState As Object)
            ' Lazy set-up: one delegate, created on first use, serves every
            ' GetMaxViolationTypeAsync call on this proxy instance.
            If (Me.GetMaxViolationTypeOperationCompleted Is Nothing) Then
                Me.GetMaxViolationTypeOperationCompleted = AddressOf Me.OnGetMaxViolationTypeOperationCompleted
            End If
            ' Sends vCategory as the only argument and returns immediately; the result reaches
            ' callers only through GetMaxViolationTypeCompleted.
            Me.InvokeAsync("GetMaxViolationType", New Object() {vCategory}, Me.GetMaxViolationTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaxViolationTypeOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built and the outcome is dropped.
            If (Not (Me.GetMaxViolationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMaxViolationTypeCompleted(Me, New GetMaxViolationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationAlertbyVendorId", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationAlertbyVendorId(ByVal vVendorId As String) As String
            ' vVendorId goes out as a plain string. The client does not check it for Nothing or
            ' emptiness, so such values are serialized and sent as they are, and the service
            ' decides how to treat them.
            Dim results() As Object = Me.Invoke("GetViolationAlertbyVendorId", New Object() {vVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationAlertbyVendorId(ByVal vVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same request as GetViolationAlertbyVendorId, but asynchronous; keep the returned
            ' IAsyncResult for EndGetViolationAlertbyVendorId.
            Return Me.BeginInvoke("GetViolationAlertbyVendorId", New Object() {vVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationAlertbyVendorId(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request if needed and rethrows its error, then takes the return value
            ' from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyVendorIdAsync(ByVal vVendorId As String)
            ' Forwards vVendorId with a Nothing user state.
            Me.GetViolationAlertbyVendorIdAsync(vVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyVendorIdAsync(ByVal vVendorId As String, ByVal userState As Object)
            ' The delegate is created once and then reused for every later call.
            If (Me.GetViolationAlertbyVendorIdOperationCompleted Is Nothing) Then
                Me.GetViolationAlertbyVendorIdOperationCompleted = AddressOf Me.OnGetViolationAlertbyVendorIdOperationCompleted
            End If
            ' The argument array is rebuilt here in the same form the synchronous path uses. A
            ' change to the web method's parameters has to be made on all three paths.
            Me.InvokeAsync("GetViolationAlertbyVendorId", New Object() {vVendorId}, Me.GetViolationAlertbyVendorIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationAlertbyVendorIdOperationCompleted(ByVal arg As Object)
            ' Only raises GetViolationAlertbyVendorIdCompleted when a handler is attached;
            ' otherwise the result is dropped.
            If (Not (Me.GetViolationAlertbyVendorIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationAlertbyVendorIdCompleted(Me, New GetViolationAlertbyVendorIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationAlertbyClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationAlertbyClassification(ByVal vVendorId As String, ByVal vClassificationId As String) As String
            ' Sends vVendorId first and vClassificationId second. Invoke, BeginInvoke and
            ' InvokeAsync each build their own array, so this order has to match on all three
            ' paths.
            Dim results() As Object = Me.Invoke("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationAlertbyClassification(ByVal vVendorId As String, ByVal vClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start; both identifiers go in the same order as in the synchronous
            ' call.
            Return Me.BeginInvoke("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationAlertbyClassification(ByVal asyncResult As System.IAsyncResult) As String
            ' The result or the exception from GetViolationAlertbyClassification is delivered
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyClassificationAsync(ByVal vVendorId As String, ByVal vClassificationId As String)
            ' Forwards both identifiers with a Nothing user state.
            Me.GetViolationAlertbyClassificationAsync(vVendorId, vClassificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyClassificationAsync(ByVal vVendorId As String, ByVal vClassificationId As String, ByVal userState As Object)
            ' Shares the lazy delegate pattern: built once, then reused for every call.
            If (Me.GetViolationAlertbyClassificationOperationCompleted Is Nothing) Then
                Me.GetViolationAlertbyClassificationOperationCompleted = AddressOf Me.OnGetViolationAlertbyClassificationOperationCompleted
            End If
            ' userState is carried through unchanged to
            ' GetViolationAlertbyClassificationCompleted.
            Me.InvokeAsync("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId}, Me.GetViolationAlertbyClassificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationAlertbyClassificationOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are created and the outcome is discarded.
            If (Not (Me.GetViolationAlertbyClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationAlertbyClassificationCompleted(Me, New GetViolationAlertbyClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTotalViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTotalViolations(ByVal vVendorId As String) As String
            ' The total comes back as a String exactly as the service wrote it; any conversion to
            ' a number is left to the caller.
            Dim results() As Object = Me.Invoke("GetTotalViolations", New Object() {vVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTotalViolations(ByVal vVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetTotalViolations. The callback and asyncState are handed to
            ' the base class unchanged.
            Return Me.BeginInvoke("GetTotalViolations", New Object() {vVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTotalViolations(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure of the request before the result at index 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTotalViolationsAsync(ByVal vVendorId As String)
            ' Forwards vVendorId with a Nothing user state.
            Me.GetTotalViolationsAsync(vVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTotalViolationsAsync(ByVal vVendorId As String, ByVal userState As Object)
            ' The delegate is created on the first event-based call and kept for every later one.
            If (Me.GetTotalViolationsOperationCompleted Is Nothing) Then
                Me.GetTotalViolationsOperationCompleted = AddressOf Me.OnGetTotalViolationsOperationCompleted
            End If
            ' The single vVendorId argument is sent. The result reaches callers only through
            ' GetTotalViolationsCompleted.
            Me.InvokeAsync("GetTotalViolations", New Object() {vVendorId}, Me.GetTotalViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTotalViolationsOperationCompleted(ByVal arg As Object)
            ' Skips building event args when GetTotalViolationsCompleted has no subscribers.
            If (Not (Me.GetTotalViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTotalViolationsCompleted(Me, New GetTotalViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateViolationForViolationAlert" & _
            "Flag", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateViolationForViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String) As String
            ' Sends VvendorId, vViolationIds and vFlag in that order. vViolationIds travels as one
            ' string element that the proxy neither splits nor checks. The SOAPAction URI in the
            ' attribute above is split over two source lines with &, which the compiler joins into
            ' one constant string.
            Dim results() As Object = Me.Invoke("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateViolationForViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start; the three strings go in the same order as in the synchronous
            ' call.
            Return Me.BeginInvoke("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateViolationForViolationAlertFlag(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the update request surfaces here, and the service's reply string is
            ' taken from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateViolationForViolationAlertFlagAsync(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String)
            ' Forwards all three strings with a Nothing user state.
            Me.UpdateViolationForViolationAlertFlagAsync(VvendorId, vViolationIds, vFlag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateViolationForViolationAlertFlagAsync(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String, ByVal userState As Object)
            ' Lazy delegate creation, as for the other operations.
            If (Me.UpdateViolationForViolationAlertFlagOperationCompleted Is Nothing) Then
                Me.UpdateViolationForViolationAlertFlagOperationCompleted = AddressOf Me.OnUpdateViolationForViolationAlertFlagOperationCompleted
            End If
            ' The argument order must match the synchronous method, because the wrapped request
            ' maps array positions to parameter names.
            Me.InvokeAsync("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag}, Me.UpdateViolationForViolationAlertFlagOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateViolationForViolationAlertFlagOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args and no report of the outcome.
            If (Not (Me.UpdateViolationForViolationAlertFlagCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateViolationForViolationAlertFlagCompleted(Me, New UpdateViolationForViolationAlertFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckReturnBuyComplianceBuySerial" & _
            "No", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckReturnBuyComplianceBuySerialNo(ByVal SerialNo As String) As String
            ' Sends a single SerialNo string. As with the update operation, the SOAPAction URI is
            ' joined from two literal pieces at compile time.
            Dim results() As Object = Me.Invoke("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckReturnBuyComplianceBuySerialNo(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same check. The IAsyncResult it returns is what
            ' EndCheckReturnBuyComplianceBuySerialNo needs.
            Return Me.BeginInvoke("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckReturnBuyComplianceBuySerialNo(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the request, otherwise returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckReturnBuyComplianceBuySerialNoAsync(ByVal SerialNo As String)
            ' Forwards SerialNo with a Nothing user state.
            Me.CheckReturnBuyComplianceBuySerialNoAsync(SerialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckReturnBuyComplianceBuySerialNoAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' The delegate is built once and then reused for every call.
            If (Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted Is Nothing) Then
                Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted = AddressOf Me.OnCheckReturnBuyComplianceBuySerialNoOperationCompleted
            End If
            ' Sends SerialNo; userState comes back unchanged in
            ' CheckReturnBuyComplianceBuySerialNoCompleted.
            Me.InvokeAsync("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo}, Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckReturnBuyComplianceBuySerialNoOperationCompleted(ByVal arg As Object)
            ' Without subscribers the result is not surfaced anywhere.
            If (Not (Me.CheckReturnBuyComplianceBuySerialNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckReturnBuyComplianceBuySerialNoCompleted(Me, New CheckReturnBuyComplianceBuySerialNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteReturnedComplianceBuyViolati" & _
            "on", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteReturnedComplianceBuyViolation(ByVal ViolationID As Integer) As String
            ' ViolationID is an Integer, so it is boxed into the Object array and sent as a
            ' number. It cannot be Nothing: passing Nothing from VB gives 0, which is then sent as
            ' the id 0.
            Dim results() As Object = Me.Invoke("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteReturnedComplianceBuyViolation(ByVal ViolationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes ViolationID the same way as the synchronous call and starts the request
            ' without blocking.
            Return Me.BeginInvoke("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteReturnedComplianceBuyViolation(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the delete request, otherwise returns its reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedComplianceBuyViolationAsync(ByVal ViolationID As Integer)
            ' Forwards ViolationID with a Nothing user state.
            Me.DeleteReturnedComplianceBuyViolationAsync(ViolationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedComplianceBuyViolationAsync(ByVal ViolationID As Integer, ByVal userState As Object)
            ' The delegate is created on first use and then kept in the field.
            If (Me.DeleteReturnedComplianceBuyViolationOperationCompleted Is Nothing) Then
                Me.DeleteReturnedComplianceBuyViolationOperationCompleted = AddressOf Me.OnDeleteReturnedComplianceBuyViolationOperationCompleted
            End If
            ' InvokeAsync returns before the delete has run on the server; the outcome is known
            ' only when DeleteReturnedComplianceBuyViolationCompleted fires.
            Me.InvokeAsync("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID}, Me.DeleteReturnedComplianceBuyViolationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReturnedComplianceBuyViolationOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.DeleteReturnedComplianceBuyViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReturnedComplianceBuyViolationCompleted(Me, New DeleteReturnedComplianceBuyViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigator", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyInvestigator() As System.Data.DataSet
            ' New Object(-1) {} is an empty array (upper bound -1, zero elements), because the web
            ' method takes no parameters.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigator", New Object(-1) {})
            ' The response is deserialized into a DataSet. CType is a reference conversion here: a
            ' Nothing result stays Nothing, and an object of any other type throws
            ' InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplianceBuyInvestigator(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments are needed, so only the callback and asyncState are passed along with
            ' the empty array.
            Return Me.BeginInvoke("GetComplianceBuyInvestigator", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplianceBuyInvestigator(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for completion and rethrows any error; the DataSet is element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyInvestigatorAsync()
            ' Forwards with a Nothing user state.
            Me.GetComplianceBuyInvestigatorAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyInvestigatorAsync(ByVal userState As Object)
            ' The delegate is created once and reused for every later call.
            If (Me.GetComplianceBuyInvestigatorOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyInvestigatorOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorOperationCompleted
            End If
            ' Starts the parameterless call; the DataSet arrives through
            ' GetComplianceBuyInvestigatorCompleted.
            Me.InvokeAsync("GetComplianceBuyInvestigator", New Object(-1) {}, Me.GetComplianceBuyInvestigatorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyInvestigatorOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the returned DataSet is discarded.
            If (Not (Me.GetComplianceBuyInvestigatorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyInvestigatorCompleted(Me, New GetComplianceBuyInvestigatorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetActionDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActionDates() As String
            ' Like GetComplianceBuyInvestigator, it takes no arguments, but the result comes back
            ' as a String rather than a DataSet.
            Dim results() As Object = Me.Invoke("GetActionDates", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetActionDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless call asynchronously with an empty argument array.
            Return Me.BeginInvoke("GetActionDates", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetActionDates(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the request, otherwise returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetActionDatesAsync()
            ' Forwards with a Nothing user state.
            Me.GetActionDatesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetActionDatesAsync(ByVal userState As Object)
            ' The same lazy delegate set-up as every other operation here.
            If (Me.GetActionDatesOperationCompleted Is Nothing) Then
                Me.GetActionDatesOperationCompleted = AddressOf Me.OnGetActionDatesOperationCompleted
            End If
            ' An empty argument array is sent, and the result arrives through
            ' GetActionDatesCompleted.
            Me.InvokeAsync("GetActionDates", New Object(-1) {}, Me.GetActionDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActionDatesOperationCompleted(ByVal arg As Object)
            ' No event args are built when GetActionDatesCompleted has no handler.
            If (Not (Me.GetActionDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActionDatesCompleted(Me, New GetActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
