' Proxy operations for food prescriptions, UPC records and food distribution items, each offered
' in three calling styles on top of the inherited SoapHttpClientProtocol. A blocking method calls
' Invoke and casts the first result element to String. A Begin/End pair wraps BeginInvoke and
' EndInvoke for the IAsyncResult pattern. An Async overload pair calls InvokeAsync with a callback
' field that is created on first use, and its handler turns the InvokeCompletedEventArgs into an
' operation-specific Completed event. The name string passed to Invoke must match the proxy method
' carrying the SoapDocumentMethodAttribute, because the base class looks up the SOAP action and
' parameter layout by that name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveFoodPrescription(ByVal foodPrescription As String) As String
            ' Invoke finds this method's SoapDocumentMethodAttribute by the name passed, writes
            ' the argument array as children of a wrapper element named after the operation, and
            ' blocks until the response is read; a SOAP fault from the server is thrown here as a
            ' SoapException instead of being returned.
            Dim results() As Object = Me.Invoke("SaveFoodPrescription", New Object() {foodPrescription})
            ' Element 0 is the operation's return value, and with no ByRef parameters the array
            ' holds only that entry; a nil return element becomes Nothing through CType, not an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodPrescription(ByVal foodPrescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting; the caller keeps the returned IAsyncResult and must
            ' pass it to EndSaveFoodPrescription, from the callback or after waiting on its
            ' handle, to get the string.
            Return Me.BeginInvoke("SaveFoodPrescription", New Object() {foodPrescription}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the request is still running and rethrows any network or SOAP
            ' error raised in the background, so failures of the Begin call surface at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPrescriptionAsync(ByVal foodPrescription As String)
            ' Nothing as userState means the call carries no caller token, so CancelAsync cannot
            ' single it out afterwards.
            Me.SaveFoodPrescriptionAsync(foodPrescription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodPrescriptionAsync(ByVal foodPrescription As String, ByVal userState As Object)
            ' The delegate is created on the first call only and then kept in the field, so later
            ' calls reuse the same SendOrPostCallback.
            If (Me.SaveFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.SaveFoodPrescriptionOperationCompleted = AddressOf Me.OnSaveFoodPrescriptionOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the response or an error arrives, the stored
            ' callback is posted through the synchronization context captured during this call, so
            ' a caller on a UI thread gets the Completed event on that thread, and errors arrive
            ' in the event args instead of being thrown.
            Me.InvokeAsync("SaveFoodPrescription", New Object() {foodPrescription}, Me.SaveFoodPrescriptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for SaveFoodPrescriptionAsync; arg is the InvokeCompletedEventArgs the base
        ''' class built for this request.
        ''' </summary>
        Private Sub OnSaveFoodPrescriptionOperationCompleted(ByVal arg As Object)
            ' SaveFoodPrescriptionCompletedEvent is the backing field Visual Basic creates for the
            ' SaveFoodPrescriptionCompleted event. It is Nothing while no handler is attached, and
            ' in that case the cast and allocation are skipped and the outcome, error included,
            ' goes unreported.
            If (Not (Me.SaveFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the return value at index 0 when the call succeeded, while Error
                ' and Cancelled let a handler tell a failed or cancelled call from one that
                ' returned; UserState is the token given to the Async overload.
                RaiseEvent SaveFoodPrescriptionCompleted(Me, New SaveFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date) As String
            ' Arguments pair with the method's parameters by position, so stateWicId must stay
            ' first and prescriptionDate second; the Date is written as an XML dateTime value.
            Dim results() As Object = Me.Invoke("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two arguments as the blocking call; asyncState comes back as
            ' IAsyncResult.AsyncState so the callback can tell which request finished.
            Return Me.BeginInvoke("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date)
            ' Forwards to the three-argument overload with Nothing as the user state.
            Me.DeleteFoodPrescriptionAsync(stateWicId, prescriptionDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFoodPrescriptionAsync(ByVal stateWicId As String, ByVal prescriptionDate As Date, ByVal userState As Object)
            ' Filled only once per proxy instance; every later DeleteFoodPrescriptionAsync call
            ' passes the same delegate.
            If (Me.DeleteFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.DeleteFoodPrescriptionOperationCompleted = AddressOf Me.OnDeleteFoodPrescriptionOperationCompleted
            End If
            ' A non-null userState is the key CancelAsync uses to find the pending call, so it
            ' should not be reused while an earlier call with that token is still outstanding.
            Me.InvokeAsync("DeleteFoodPrescription", New Object() {stateWicId, prescriptionDate}, Me.DeleteFoodPrescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFoodPrescriptionOperationCompleted(ByVal arg As Object)
            ' With no handler on DeleteFoodPrescriptionCompleted, the finished call is dropped
            ' here without any notice.
            If (Not (Me.DeleteFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is passed as sender, so one handler attached to several proxy instances can
                ' tell which one completed.
                RaiseEvent DeleteFoodPrescriptionCompleted(Me, New DeleteFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetFoodPrescriptions(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date) As String
            ' Three values go out in the order stateWicId, asOfDate, dateOfBirth. Because both
            ' dates are Date, swapping them would still compile and send, but the server would
            ' read the as-of date under the dateOfBirth element and the reverse.
            Dim results() As Object = Me.Invoke("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodPrescriptions(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same three values plus callback and asyncState. The callback may run on a
            ' background thread rather than the caller's, unlike the event raised for
            ' GetFoodPrescriptionsAsync.
            Return Me.BeginInvoke("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodPrescriptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date)
            ' Passes Nothing as the user state to the four-argument overload.
            Me.GetFoodPrescriptionsAsync(stateWicId, asOfDate, dateOfBirth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date, ByVal userState As Object)
            If (Me.GetFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.GetFoodPrescriptionsOperationCompleted = AddressOf Me.OnGetFoodPrescriptionsOperationCompleted
            End If
            ' The two Date values are boxed into the Object array and keep the same positions as
            ' in the blocking call.
            Me.InvokeAsync("GetFoodPrescriptions", New Object() {stateWicId, asOfDate, dateOfBirth}, Me.GetFoodPrescriptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            ' Nothing here means nobody subscribed to GetFoodPrescriptionsCompleted, so the result
            ' is not reported.
            If (Not (Me.GetFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new args object is built for each completion and passes Results through
                ' unchanged for the handler to read.
                RaiseEvent GetFoodPrescriptionsCompleted(Me, New GetFoodPrescriptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllUPCs() As String
            ' New Object(-1) {} has an upper bound of -1, which in Visual Basic gives a
            ' zero-length array, so the request carries an empty GetAllUPCs wrapper element with
            ' no parameters.
            Dim results() As Object = Me.Invoke("GetAllUPCs", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllUPCs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array; only callback and asyncState reach BeginInvoke.
            Return Me.BeginInvoke("GetAllUPCs", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllUPCs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The whole reply comes back as one String, so it is held in memory in full before
            ' this returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllUPCsAsync()
            ' No user state is attached, so this request cannot be cancelled on its own.
            Me.GetAllUPCsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllUPCsAsync(ByVal userState As Object)
            If (Me.GetAllUPCsOperationCompleted Is Nothing) Then
                ' Created on first use only; the handler reference then lives as long as this
                ' proxy.
                Me.GetAllUPCsOperationCompleted = AddressOf Me.OnGetAllUPCsOperationCompleted
            End If
            ' Uses a zero-length argument array again, matching the blocking form.
            Me.InvokeAsync("GetAllUPCs", New Object(-1) {}, Me.GetAllUPCsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a GetAllUPCsAsync request finishes, on the context captured when that request
        ''' started.
        ''' </summary>
        Private Sub OnGetAllUPCsOperationCompleted(ByVal arg As Object)
            ' The outcome is reported only when GetAllUPCsCompleted has at least one handler.
            If (Not (Me.GetAllUPCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllUPCsCompleted(Me, New GetAllUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllMappedUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllMappedUPCs() As String
            ' Also sends an empty parameter list and differs from GetAllUPCs only in the operation
            ' name and SOAP action used for the request.
            Dim results() As Object = Me.Invoke("GetAllMappedUPCs", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllMappedUPCs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback given here may run on a background thread, so any UI work inside it has
            ' to marshal back to the UI thread itself.
            Return Me.BeginInvoke("GetAllMappedUPCs", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllMappedUPCs(ByVal asyncResult As System.IAsyncResult) As String
            ' When called from inside the AsyncCallback passed to BeginGetAllMappedUPCs, EndInvoke
            ' returns without waiting, because the request has already completed by then.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllMappedUPCsAsync()
            Me.GetAllMappedUPCsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllMappedUPCsAsync(ByVal userState As Object)
            If (Me.GetAllMappedUPCsOperationCompleted Is Nothing) Then
                Me.GetAllMappedUPCsOperationCompleted = AddressOf Me.OnGetAllMappedUPCsOperationCompleted
            End If
            ' Each call leads to one GetAllMappedUPCsCompleted event carrying the userState given
            ' here.
            Me.InvokeAsync("GetAllMappedUPCs", New Object(-1) {}, Me.GetAllMappedUPCsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllMappedUPCsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllMappedUPCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllMappedUPCsCompleted(Me, New GetAllMappedUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteUPC", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function DeleteUPC(ByVal UpcXml As String) As String
            ' The single String argument is serialized as the text content of its parameter
            ' element, so markup characters in it are escaped rather than sent as XML child nodes.
            Dim results() As Object = Me.Invoke("DeleteUPC", New Object() {UpcXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteUPC(ByVal UpcXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteUPC", New Object() {UpcXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteUPC(ByVal asyncResult As System.IAsyncResult) As String
            ' The array from EndInvoke has the same layout as the one from Invoke, with the return
            ' value at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteUPCAsync(ByVal UpcXml As String)
            ' Forwards to the two-argument overload with no user state.
            Me.DeleteUPCAsync(UpcXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteUPCAsync(ByVal UpcXml As String, ByVal userState As Object)
            ' Each operation has its own callback field, so a DeleteUPC completion raises only
            ' DeleteUPCCompleted and never another operation's event.
            If (Me.DeleteUPCOperationCompleted Is Nothing) Then
                Me.DeleteUPCOperationCompleted = AddressOf Me.OnDeleteUPCOperationCompleted
            End If
            Me.InvokeAsync("DeleteUPC", New Object() {UpcXml}, Me.DeleteUPCOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUPCOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to DeleteUPCCompleted, nothing else observes the
            ' outcome, so a failed delete goes unnoticed at this level.
            If (Not (Me.DeleteUPCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteUPCCompleted(Me, New DeleteUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveUPC", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveUPC(ByVal UpcXml As String) As String
            ' Has the same single-string shape as DeleteUPC, with only the operation name and SOAP
            ' action differing. The call goes to the inherited Url and is bound by the inherited
            ' Timeout, so a slow save ends in a WebException here instead of a returned string.
            Dim results() As Object = Me.Invoke("SaveUPC", New Object() {UpcXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUPC(ByVal UpcXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveUPC", New Object() {UpcXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUPC(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUPCAsync(ByVal UpcXml As String)
            Me.SaveUPCAsync(UpcXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUPCAsync(ByVal UpcXml As String, ByVal userState As Object)
            If (Me.SaveUPCOperationCompleted Is Nothing) Then
                Me.SaveUPCOperationCompleted = AddressOf Me.OnSaveUPCOperationCompleted
            End If
            Me.InvokeAsync("SaveUPC", New Object() {UpcXml}, Me.SaveUPCOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUPCOperationCompleted(ByVal arg As Object)
            ' Skips event-args construction when SaveUPCCompleted has no subscribers.
            If (Not (Me.SaveUPCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveUPCCompleted(Me, New SaveUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveUPCs(ByVal UpcsXml As String) As String
            ' SaveUPCs also takes one string, sent under the element name UpcsXml, because in
            ' wrapped style the parameter name becomes the element name; renaming the parameter
            ' changes what the server receives. Like every blocking method here, it holds the
            ' calling thread for the whole round trip.
            Dim results() As Object = Me.Invoke("SaveUPCs", New Object() {UpcsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUPCs(ByVal UpcsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveUPCs", New Object() {UpcsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUPCs(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the SaveUPCs request started by BeginSaveUPCs is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUPCsAsync(ByVal UpcsXml As String)
            Me.SaveUPCsAsync(UpcsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUPCsAsync(ByVal UpcsXml As String, ByVal userState As Object)
            If (Me.SaveUPCsOperationCompleted Is Nothing) Then
                Me.SaveUPCsOperationCompleted = AddressOf Me.OnSaveUPCsOperationCompleted
            End If
            Me.InvokeAsync("SaveUPCs", New Object() {UpcsXml}, Me.SaveUPCsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUPCsOperationCompleted(ByVal arg As Object)
            ' The outcome of SaveUPCsAsync reaches callers only through SaveUPCsCompleted, and
            ' only when it has a handler.
            If (Not (Me.SaveUPCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveUPCsCompleted(Me, New SaveUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodDistributionItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveFoodDistributionItems(ByVal FDIsXml As String) As String
            ' The parameter name FDIsXml becomes the request element name, so its exact spelling
            ' and casing must match what the server expects.
            Dim results() As Object = Me.Invoke("SaveFoodDistributionItems", New Object() {FDIsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodDistributionItems(ByVal FDIsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodDistributionItems", New Object() {FDIsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodDistributionItemsAsync(ByVal FDIsXml As String)
            Me.SaveFoodDistributionItemsAsync(FDIsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodDistributionItemsAsync(ByVal FDIsXml As String, ByVal userState As Object)
            ' Sets up the SaveFoodDistributionItems delegate on first use, in the same way the
            ' other Async methods set up theirs.
            If (Me.SaveFoodDistributionItemsOperationCompleted Is Nothing) Then
                Me.SaveFoodDistributionItemsOperationCompleted = AddressOf Me.OnSaveFoodDistributionItemsOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodDistributionItems", New Object() {FDIsXml}, Me.SaveFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            ' With no SaveFoodDistributionItemsCompleted handler, the result and any error of the
            ' async save are dropped.
            If (Not (Me.SaveFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodDistributionItemsCompleted(Me, New SaveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateMultipleUpc", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function UpdateMultipleUpc(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String,
                                          ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String,
                                          ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String,
                                          ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String,
                                          ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String,
                                          ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean,
                                          ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean) As String
            ' Sends 28 values, 22 strings followed by 6 booleans, paired with parameters by
            ' position. Moving one entry shifts every later value onto the wrong element, and
            ' swapping startDate and endDate would compile and send unnoticed because both are
            ' String.
            Dim results() As Object = Me.Invoke("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable,
                                                                                   startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd,
                                                                                   benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator,
                                                                                   upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired,
                                                                                   manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU,
                                                                                   updatePrescriptionRequired, updateRebateItems})
            ' The outcome of the bulk update comes back as a single String, as it does for the
            ' other operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateMultipleUpc(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String,
                                               ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String,
                                               ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String,
                                               ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String,
                                               ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String,
                                               ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean,
                                               ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean,
                                               ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the same 28 values in the same order as the blocking call, with callback
            ' and asyncState placed after them.
            Return Me.BeginInvoke("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable,
                                                                     startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd,
                                                                     benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator,
                                                                     upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired,
                                                                     manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU,
                                                                     updatePrescriptionRequired, updateRebateItems}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateMultipleUpc(ByVal asyncResult As System.IAsyncResult) As String
            ' An error from the 28-argument request is thrown here, not from
            ' BeginUpdateMultipleUpc.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateMultipleUpcAsync(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String,
                                                    ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String,
                                                    ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String,
                                                    ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String,
                                                    ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String,
                                                    ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean,
                                                    ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean)
            ' Forwards all 28 values unchanged and in the same order, adding Nothing as the user
            ' state, to the overload that accepts one.
            Me.UpdateMultipleUpcAsync(upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd,
                                      distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode,
                                      purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired,
                                      manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired,
                                      updateRebateItems, Nothing)
        End Sub
        
    End Class
    
End Namespace
