' Client-side SOAP proxy methods for the rebate operations of a remote financial service, each
' sent as a document/literal, wrapped call through the inherited SoapHttpClientProtocol machinery.
' Most operations offer three calling styles, and all three reach the same remote method by
' passing its name as a string. The blocking style uses Invoke. The Begin/End pair uses
' BeginInvoke and EndInvoke. The event-based XxxAsync style uses InvokeAsync and reports back
' through an XxxCompleted event, keeping one completion delegate per operation in a field that is
' filled on first use and then reused. Every argument and reply is a plain String or Integer, so
' callers build and read any structure carried inside the strings.
Imports WIC.LocalCache.FinancialServices

Namespace FinancialServices

    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The Action value is sent as the SOAPAction header. Wrapped style places supplierId and
        ''' basefoodCategoryCode as child elements, named after the parameters, inside one element
        ''' named after the method in RequestNamespace. The second attribute attaches a SOAP
        ''' extension to calls made for this method name, which includes the Begin and Async
        ''' variants, since those look up this method's metadata by the same string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateManufacturerProducts", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function GetRebateManufacturerProducts(ByVal supplierId As Integer, ByVal basefoodCategoryCode As String) As String
            ' Invoke finds this method's SOAP metadata through the name string, so the string must
            ' match the method name exactly. The array is serialized by position, so its order
            ' must follow the parameter order. A SOAP fault returned by the server is thrown here
            ' as an exception instead of being returned.
            Dim results() As Object = Me.Invoke("GetRebateManufacturerProducts", New Object() {supplierId, basefoodCategoryCode})
            ' The return value always occupies slot 0 of the array Invoke hands back. If that slot
            ' holds Nothing, CType passes Nothing through rather than throwing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same remote call without blocking. The returned IAsyncResult must later go to
        ''' EndGetRebateManufacturerProducts to obtain the reply, and callback, when not Nothing,
        ''' runs once the reply or an error arrives.
        ''' </summary>
        Public Function BeginGetRebateManufacturerProducts(ByVal supplierId As Integer, ByVal basefoodCategoryCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRebateManufacturerProducts", New Object() {supplierId, basefoodCategoryCode}, callback, asyncState)
        End Function

        Public Function EndGetRebateManufacturerProducts(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call begun by BeginGetRebateManufacturerProducts
            ' finishes, and it rethrows here any fault or transport error from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply the same way as the blocking form, from slot 0.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so a completion handler receives no state with which to
        ''' tell this call apart from others.
        ''' </summary>
        Public Overloads Sub GetRebateManufacturerProductsAsync(ByVal supplierId As Integer, ByVal basefoodCategoryCode As String)
            Me.GetRebateManufacturerProductsAsync(supplierId, basefoodCategoryCode, Nothing)
        End Sub

        Public Overloads Sub GetRebateManufacturerProductsAsync(ByVal supplierId As Integer, ByVal basefoodCategoryCode As String, ByVal userState As Object)
            ' The completion delegate is created only on the first async call for this operation;
            ' later calls reuse it, so every call shares one handler path and differs only by
            ' userState.
            If (Me.GetRebateManufacturerProductsOperationCompleted Is Nothing) Then
                Me.GetRebateManufacturerProductsOperationCompleted = AddressOf Me.OnGetRebateManufacturerProductsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, it calls the stored
            ' delegate with an InvokeCompletedEventArgs, marshalled to the synchronization context
            ' that was current when this method ran.
            Me.InvokeAsync("GetRebateManufacturerProducts", New Object() {supplierId, basefoodCategoryCode}, Me.GetRebateManufacturerProductsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Shared completion callback for GetRebateManufacturerProductsAsync. It repackages the
        ''' generic completion data into this operation's own event args type.
        ''' </summary>
        Private Sub OnGetRebateManufacturerProductsOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, which is Nothing while no handler is
            ' attached. In that case the reply, including any error, is dropped and no event args
            ' are built.
            If (Not (Me.GetRebateManufacturerProductsCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes this callback an InvokeCompletedEventArgs, so the cast holds
                ' for calls started by the Async method above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same kind of array that Invoke returns, with the reply string at
                ' index 0. When the call failed, Error is set instead, and Cancelled reports a
                ' cancelled call.
                RaiseEvent GetRebateManufacturerProductsCompleted(Me, New GetRebateManufacturerProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the whole manufacturer product as a single string and returns the server's string
        ''' reply. The attribute differs from the one on GetRebateManufacturerProducts only in the
        ''' action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateManufacturerProduct", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function SaveRebateManufacturerProduct(ByVal rebateManufacturerProduct As String) As String
            ' Example: SaveRebateManufacturerProduct(s) sends one SaveRebateManufacturerProduct
            ' element holding one rebateManufacturerProduct child with the text of s. The reply's
            ' single result element then becomes results(0).
            Dim results() As Object = Me.Invoke("SaveRebateManufacturerProduct", New Object() {rebateManufacturerProduct})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the save. The caller must keep the IAsyncResult and pass it to
        ''' EndSaveRebateManufacturerProduct, both to get the reply and to observe any failure.
        ''' </summary>
        Public Function BeginSaveRebateManufacturerProduct(ByVal rebateManufacturerProduct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveRebateManufacturerProduct", New Object() {rebateManufacturerProduct}, callback, asyncState)
        End Function

        Public Function EndSaveRebateManufacturerProduct(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the save begun earlier surfaces at this point, not in
            ' BeginSaveRebateManufacturerProduct.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveRebateManufacturerProductAsync(ByVal rebateManufacturerProduct As String)
            ' Forwards with a Nothing userState, so SaveRebateManufacturerProductCompleted
            ' handlers get Nothing in UserState.
            Me.SaveRebateManufacturerProductAsync(rebateManufacturerProduct, Nothing)
        End Sub

        Public Overloads Sub SaveRebateManufacturerProductAsync(ByVal rebateManufacturerProduct As String, ByVal userState As Object)
            ' Lazily binds this operation's own completion delegate. It is separate from the other
            ' operations' delegates, so completions never cross between operations.
            If (Me.SaveRebateManufacturerProductOperationCompleted Is Nothing) Then
                Me.SaveRebateManufacturerProductOperationCompleted = AddressOf Me.OnSaveRebateManufacturerProductOperationCompleted
            End If
            ' The one-element array must match the single parameter of
            ' SaveRebateManufacturerProduct, because InvokeAsync serializes against that method's
            ' signature.
            Me.InvokeAsync("SaveRebateManufacturerProduct", New Object() {rebateManufacturerProduct}, Me.SaveRebateManufacturerProductOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRebateManufacturerProductOperationCompleted(ByVal arg As Object)
            ' With no handler attached to SaveRebateManufacturerProductCompleted, the outcome of
            ' the save is silently discarded.
            If (Not (Me.SaveRebateManufacturerProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result array, error, cancel flag and caller state into this
                ' operation's typed event args before raising the event on the instance.
                RaiseEvent SaveRebateManufacturerProductCompleted(Me, New SaveRebateManufacturerProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same request shape as the save, a single string argument. The two calls differ on the
        ''' wire only in the SOAPAction value and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateManufacturerProduct", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function DeleteRebateManufacturerProduct(ByVal rebateManufacturerProduct As String) As String
            ' Returns the server's string reply for the delete. A fault is thrown instead of being
            ' returned.
            Dim results() As Object = Me.Invoke("DeleteRebateManufacturerProduct", New Object() {rebateManufacturerProduct})
            Return CType(results(0), String)
        End Function

        Public Function BeginDeleteRebateManufacturerProduct(ByVal rebateManufacturerProduct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking delete. Pair every call with EndDeleteRebateManufacturerProduct to
            ' collect the reply or the exception.
            Return Me.BeginInvoke("DeleteRebateManufacturerProduct", New Object() {rebateManufacturerProduct}, callback, asyncState)
        End Function

        Public Function EndDeleteRebateManufacturerProduct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub DeleteRebateManufacturerProductAsync(ByVal rebateManufacturerProduct As String)
            Me.DeleteRebateManufacturerProductAsync(rebateManufacturerProduct, Nothing)
        End Sub

        Public Overloads Sub DeleteRebateManufacturerProductAsync(ByVal rebateManufacturerProduct As String, ByVal userState As Object)
            ' Binds the delete's completion delegate on the first asynchronous delete and keeps it
            ' for later calls.
            If (Me.DeleteRebateManufacturerProductOperationCompleted Is Nothing) Then
                Me.DeleteRebateManufacturerProductOperationCompleted = AddressOf Me.OnDeleteRebateManufacturerProductOperationCompleted
            End If
            Me.InvokeAsync("DeleteRebateManufacturerProduct", New Object() {rebateManufacturerProduct}, Me.DeleteRebateManufacturerProductOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteRebateManufacturerProductOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing listens to
            ' DeleteRebateManufacturerProductCompleted.
            If (Not (Me.DeleteRebateManufacturerProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever the caller gave DeleteRebateManufacturerProductAsync, or
                ' Nothing for the one-argument overload.
                RaiseEvent DeleteRebateManufacturerProductCompleted(Me, New DeleteRebateManufacturerProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Saves a rebate agreement passed as one string and returns the server's string reply. The
        ''' attributes follow the same document/literal, wrapped pattern as the product calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateAgreement", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function SaveRebateAgreement(ByVal rebateAgreement As String) As String
            ' Blocking call. It returns only after the reply is parsed, or throws on a fault or a
            ' transport error.
            Dim results() As Object = Me.Invoke("SaveRebateAgreement", New Object() {rebateAgreement})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveRebateAgreement(ByVal rebateAgreement As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the agreement save in the background. The result is read only through
            ' EndSaveRebateAgreement.
            Return Me.BeginInvoke("SaveRebateAgreement", New Object() {rebateAgreement}, callback, asyncState)
        End Function

        Public Function EndSaveRebateAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveRebateAgreementAsync(ByVal rebateAgreement As String)
            Me.SaveRebateAgreementAsync(rebateAgreement, Nothing)
        End Sub

        Public Overloads Sub SaveRebateAgreementAsync(ByVal rebateAgreement As String, ByVal userState As Object)
            ' First asynchronous agreement save creates the delegate field, and later saves reuse
            ' it.
            If (Me.SaveRebateAgreementOperationCompleted Is Nothing) Then
                Me.SaveRebateAgreementOperationCompleted = AddressOf Me.OnSaveRebateAgreementOperationCompleted
            End If
            Me.InvokeAsync("SaveRebateAgreement", New Object() {rebateAgreement}, Me.SaveRebateAgreementOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRebateAgreementOperationCompleted(ByVal arg As Object)
            ' A missing handler means the result of SaveRebateAgreementAsync is dropped, errors
            ' included.
            If (Not (Me.SaveRebateAgreementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry the result array, so handlers read the reply string that Invoke
                ' would have returned at index 0.
                RaiseEvent SaveRebateAgreementCompleted(Me, New SaveRebateAgreementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Declared as a Sub, so the response carries no value that the proxy reads. Success shows
        ''' only as the absence of an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateAgreement", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Sub DeleteRebateAgreement(ByVal rebateAgreement As String)
            ' Invoke still returns an array, but it is discarded here because this operation has
            ' no return value.
            Me.Invoke("DeleteRebateAgreement", New Object() {rebateAgreement})
        End Sub

        Public Function BeginDeleteRebateAgreement(ByVal rebateAgreement As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke is used the same way as for the value-returning operations. Only the End
            ' side differs.
            Return Me.BeginInvoke("DeleteRebateAgreement", New Object() {rebateAgreement}, callback, asyncState)
        End Function

        Public Sub EndDeleteRebateAgreement(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called, even with nothing to read, because that is where a
            ' fault from the delete begun earlier is thrown.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub DeleteRebateAgreementAsync(ByVal rebateAgreement As String)
            Me.DeleteRebateAgreementAsync(rebateAgreement, Nothing)
        End Sub

        Public Overloads Sub DeleteRebateAgreementAsync(ByVal rebateAgreement As String, ByVal userState As Object)
            ' Lazily binds the agreement-delete completion delegate, one instance per proxy
            ' object.
            If (Me.DeleteRebateAgreementOperationCompleted Is Nothing) Then
                Me.DeleteRebateAgreementOperationCompleted = AddressOf Me.OnDeleteRebateAgreementOperationCompleted
            End If
            Me.InvokeAsync("DeleteRebateAgreement", New Object() {rebateAgreement}, Me.DeleteRebateAgreementOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteRebateAgreementOperationCompleted(ByVal arg As Object)
            ' If DeleteRebateAgreementCompleted has no handler, failures of the asynchronous
            ' delete go unnoticed.
            If (Not (Me.DeleteRebateAgreementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because there is no result to pass on.
                ' Handlers see only Error, Cancelled and UserState, and invokeArgs.Results is not
                ' forwarded.
                RaiseEvent DeleteRebateAgreementCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' With Wrapped style the child element names follow the parameter names, so this request
        ''' sends an AgreementId element with a capital A, while GetRebateAgreementItems sends
        ''' agreementId. Renaming either parameter changes what is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateSchedules", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function GetRebateSchedules(ByVal supplierId As Integer, ByVal AgreementId As Integer) As String
            ' Example: GetRebateSchedules(3, 12) serializes the array {3, 12} as the supplierId
            ' and AgreementId elements, in that order, and returns the reply string.
            Dim results() As Object = Me.Invoke("GetRebateSchedules", New Object() {supplierId, AgreementId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetRebateSchedules(ByVal supplierId As Integer, ByVal AgreementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same order as in the blocking call, because both
            ' are serialized against GetRebateSchedules' signature.
            Return Me.BeginInvoke("GetRebateSchedules", New Object() {supplierId, AgreementId}, callback, asyncState)
        End Function

        Public Function EndGetRebateSchedules(ByVal asyncResult As System.IAsyncResult) As String
            ' Reply for the schedule query begun earlier, read from slot 0 after any fault has
            ' been rethrown by EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetRebateSchedulesAsync(ByVal supplierId As Integer, ByVal AgreementId As Integer)
            ' Forwards both ids unchanged and adds a Nothing userState.
            Me.GetRebateSchedulesAsync(supplierId, AgreementId, Nothing)
        End Sub

        Public Overloads Sub GetRebateSchedulesAsync(ByVal supplierId As Integer, ByVal AgreementId As Integer, ByVal userState As Object)
            ' Binds the schedule-query completion delegate once and reuses it afterward.
            If (Me.GetRebateSchedulesOperationCompleted Is Nothing) Then
                Me.GetRebateSchedulesOperationCompleted = AddressOf Me.OnGetRebateSchedulesOperationCompleted
            End If
            Me.InvokeAsync("GetRebateSchedules", New Object() {supplierId, AgreementId}, Me.GetRebateSchedulesOperationCompleted, userState)
        End Sub

        Private Sub OnGetRebateSchedulesOperationCompleted(ByVal arg As Object)
            ' No handler means the schedule reply is discarded.
            If (Not (Me.GetRebateSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the raw result array, from which the reply string at
                ' index 0 is available to handlers.
                RaiseEvent GetRebateSchedulesCompleted(Me, New GetRebateSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Saves one rebate schedule given as a string and returns the server's string reply, with
        ''' the same attribute pattern as the other save calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateSchedule", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function SaveRebateSchedule(ByVal rebateSchedule As String) As String
            ' Blocking save. A fault from the server becomes an exception thrown here.
            Dim results() As Object = Me.Invoke("SaveRebateSchedule", New Object() {rebateSchedule})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveRebateSchedule(ByVal rebateSchedule As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking schedule save. The reply is collected through EndSaveRebateSchedule.
            Return Me.BeginInvoke("SaveRebateSchedule", New Object() {rebateSchedule}, callback, asyncState)
        End Function

        Public Function EndSaveRebateSchedule(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveRebateScheduleAsync(ByVal rebateSchedule As String)
            Me.SaveRebateScheduleAsync(rebateSchedule, Nothing)
        End Sub

        Public Overloads Sub SaveRebateScheduleAsync(ByVal rebateSchedule As String, ByVal userState As Object)
            ' First asynchronous schedule save sets up the delegate, and later ones reuse it.
            If (Me.SaveRebateScheduleOperationCompleted Is Nothing) Then
                Me.SaveRebateScheduleOperationCompleted = AddressOf Me.OnSaveRebateScheduleOperationCompleted
            End If
            Me.InvokeAsync("SaveRebateSchedule", New Object() {rebateSchedule}, Me.SaveRebateScheduleOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRebateScheduleOperationCompleted(ByVal arg As Object)
            ' When SaveRebateScheduleCompleted has no handler, the save's result and any error are
            ' ignored.
            If (Not (Me.SaveRebateScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveRebateScheduleCompleted(Me, New SaveRebateScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Queries rebate agreement items for one supplier and one agreement, both sent as
        ''' integers, and returns the answer as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateAgreementItems", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function GetRebateAgreementItems(ByVal supplierId As Integer, ByVal agreementId As Integer) As String
            ' Example: GetRebateAgreementItems(7, 42) sends supplierId 7 and agreementId 42, in
            ' that order, inside one wrapped GetRebateAgreementItems element.
            Dim results() As Object = Me.Invoke("GetRebateAgreementItems", New Object() {supplierId, agreementId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetRebateAgreementItems(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the item query in the background, with the same arguments and order as the
            ' blocking form.
            Return Me.BeginInvoke("GetRebateAgreementItems", New Object() {supplierId, agreementId}, callback, asyncState)
        End Function

        Public Function EndGetRebateAgreementItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetRebateAgreementItemsAsync(ByVal supplierId As Integer, ByVal agreementId As Integer)
            Me.GetRebateAgreementItemsAsync(supplierId, agreementId, Nothing)
        End Sub

        Public Overloads Sub GetRebateAgreementItemsAsync(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal userState As Object)
            ' Lazily binds the item-query completion delegate, one instance per proxy object.
            If (Me.GetRebateAgreementItemsOperationCompleted Is Nothing) Then
                Me.GetRebateAgreementItemsOperationCompleted = AddressOf Me.OnGetRebateAgreementItemsOperationCompleted
            End If
            Me.InvokeAsync("GetRebateAgreementItems", New Object() {supplierId, agreementId}, Me.GetRebateAgreementItemsOperationCompleted, userState)
        End Sub

        Private Sub OnGetRebateAgreementItemsOperationCompleted(ByVal arg As Object)
            ' Without a handler, the item query's reply is dropped.
            If (Not (Me.GetRebateAgreementItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRebateAgreementItemsCompleted(Me, New GetRebateAgreementItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Saves one agreement item passed as a string and returns the server's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateAgreementItem", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function SaveRebateAgreementItem(ByVal rebateAgreementItem As String) As String
            ' Blocking item save. An exception here means the server returned a fault or the
            ' transport failed.
            Dim results() As Object = Me.Invoke("SaveRebateAgreementItem", New Object() {rebateAgreementItem})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveRebateAgreementItem(ByVal rebateAgreementItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Background item save, finished through EndSaveRebateAgreementItem.
            Return Me.BeginInvoke("SaveRebateAgreementItem", New Object() {rebateAgreementItem}, callback, asyncState)
        End Function

        Public Function EndSaveRebateAgreementItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveRebateAgreementItemAsync(ByVal rebateAgreementItem As String)
            Me.SaveRebateAgreementItemAsync(rebateAgreementItem, Nothing)
        End Sub

        Public Overloads Sub SaveRebateAgreementItemAsync(ByVal rebateAgreementItem As String, ByVal userState As Object)
            ' First asynchronous item save creates the delegate, and later ones reuse it.
            If (Me.SaveRebateAgreementItemOperationCompleted Is Nothing) Then
                Me.SaveRebateAgreementItemOperationCompleted = AddressOf Me.OnSaveRebateAgreementItemOperationCompleted
            End If
            Me.InvokeAsync("SaveRebateAgreementItem", New Object() {rebateAgreementItem}, Me.SaveRebateAgreementItemOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRebateAgreementItemOperationCompleted(ByVal arg As Object)
            ' If nothing handles SaveRebateAgreementItemCompleted, the outcome is silently lost.
            If (Not (Me.SaveRebateAgreementItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveRebateAgreementItemCompleted(Me, New SaveRebateAgreementItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike DeleteRebateAgreement, this delete returns a string reply, so its synchronous,
        ''' End and completed forms all read slot 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateAgreementItem", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function DeleteRebateAgreementItem(ByVal rebateAgreementItem As String) As String
            ' Blocking item delete that returns the server's reply string.
            Dim results() As Object = Me.Invoke("DeleteRebateAgreementItem", New Object() {rebateAgreementItem})
            Return CType(results(0), String)
        End Function

        Public Function BeginDeleteRebateAgreementItem(ByVal rebateAgreementItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteRebateAgreementItem", New Object() {rebateAgreementItem}, callback, asyncState)
        End Function

        Public Function EndDeleteRebateAgreementItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub DeleteRebateAgreementItemAsync(ByVal rebateAgreementItem As String)
            Me.DeleteRebateAgreementItemAsync(rebateAgreementItem, Nothing)
        End Sub

        Public Overloads Sub DeleteRebateAgreementItemAsync(ByVal rebateAgreementItem As String, ByVal userState As Object)
            ' Binds the item-delete completion delegate on first use.
            If (Me.DeleteRebateAgreementItemOperationCompleted Is Nothing) Then
                Me.DeleteRebateAgreementItemOperationCompleted = AddressOf Me.OnDeleteRebateAgreementItemOperationCompleted
            End If
            Me.InvokeAsync("DeleteRebateAgreementItem", New Object() {rebateAgreementItem}, Me.DeleteRebateAgreementItemOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteRebateAgreementItemOperationCompleted(ByVal arg As Object)
            ' No handler means the item-delete reply, including errors, is discarded.
            If (Not (Me.DeleteRebateAgreementItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteRebateAgreementItemCompleted(Me, New DeleteRebateAgreementItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Queries item records for a supplier and agreement by the same two integers as
        ''' GetRebateAgreementItems, but under its own action name, and returns one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateAgreementItemRxs", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
         Public Function GetRebateAgreementItemRxs(ByVal supplierId As Integer, ByVal agreementId As Integer) As String
            ' Example: GetRebateAgreementItemRxs(7, 42) sends supplierId 7 and agreementId 42 and
            ' returns the reply string from slot 0.
            Dim results() As Object = Me.Invoke("GetRebateAgreementItemRxs", New Object() {supplierId, agreementId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This operation has only the blocking and Begin/End forms in this class, so asynchronous
        ''' callers receive completion through the callback passed here.
        ''' </summary>
        Public Function BeginGetRebateAgreementItemRxs(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRebateAgreementItemRxs", New Object() {supplierId, agreementId}, callback, asyncState)
        End Function

        Public Function EndGetRebateAgreementItemRxs(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call begun earlier, then reads the reply string from
            ' slot 0 like the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
