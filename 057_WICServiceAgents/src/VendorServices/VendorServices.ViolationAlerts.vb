' Runs each remote operation of the vendor SOAP service in three ways: a blocking call that
' returns the decoded reply, a Begin/End pair built on IAsyncResult, and an event-based Async
' overload that reports through a Completed event. Every path passes the operation name and an
' object array of arguments to the inherited SoapHttpClientProtocol methods. Those methods
' serialise the request and return an object array whose first element is the return value. The
' event-based path keeps one lazily created callback delegate per operation, and that callback
' wraps the framework's untyped result in an operation-specific args type before raising the
' event. Each Begin call must be paired with its matching End call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationAlertbyClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetViolationAlertbyClassification(ByVal vVendorId As String, ByVal vClassificationId As String) As String
            ' Invoke looks up this method's SOAP attributes by the name given, so the string must
            ' stay equal to the method name. The array order must match the parameter order,
            ' vendor then classification, because the wrapped request is built by position.
            Dim results() As Object = Me.Invoke("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId})
            ' Element 0 of the reply array holds the single return value; a SOAP fault makes
            ' Invoke throw before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationAlertbyClassification(ByVal vVendorId As String, ByVal vClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with the same operation name and argument order as the blocking
            ' call; callback and asyncState are handed back through the IAsyncResult untouched.
            Return Me.BeginInvoke("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationAlertbyClassification(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call that BeginGetViolationAlertbyClassification started and
            ' rethrows any error it hit, so the IAsyncResult must come from that method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the result as the blocking path does: the first element carries the string
            ' reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyClassificationAsync(ByVal vVendorId As String, ByVal vClassificationId As String)
            ' Passes a Nothing user state, so a Completed handler cannot tell concurrent requests
            ' apart unless the caller uses the other overload.
            Me.GetViolationAlertbyClassificationAsync(vVendorId, vClassificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationAlertbyClassificationAsync(ByVal vVendorId As String, ByVal vClassificationId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and cached in a field, so later
            ' calls reuse one instance instead of allocating a new one per request.
            If (Me.GetViolationAlertbyClassificationOperationCompleted Is Nothing) Then
                Me.GetViolationAlertbyClassificationOperationCompleted = AddressOf Me.OnGetViolationAlertbyClassificationOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the cached delegate with the
            ' outcome, carrying userState through to the event handler.
            Me.InvokeAsync("GetViolationAlertbyClassification", New Object() {vVendorId, vClassificationId}, Me.GetViolationAlertbyClassificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an event-based call finishes and bridges the framework's untyped callback to
        ''' the typed Completed event.
        ''' </summary>
        Private Sub OnGetViolationAlertbyClassificationOperationCompleted(ByVal arg As Object)
            ' The event's compiler-generated backing field is Nothing while no handler is
            ' attached; in that case the result, including any error, is dropped and never
            ' surfaced.
            If (Not (Me.GetViolationAlertbyClassificationCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every call routed through the cached delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args; a
                ' handler should check Error and Cancelled before relying on the result.
                RaiseEvent GetViolationAlertbyClassificationCompleted(Me, New GetViolationAlertbyClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTotalViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetTotalViolations(ByVal vVendorId As String) As String
            ' Uses a one-element argument array, so only the vendor id is sent.
            Dim results() As Object = Me.Invoke("GetTotalViolations", New Object() {vVendorId})
            ' The total arrives as a string, not a number, so a caller must parse it before doing
            ' arithmetic.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTotalViolations(ByVal vVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the name and argument order of GetTotalViolations, so both paths send an
            ' identical request.
            Return Me.BeginInvoke("GetTotalViolations", New Object() {vVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTotalViolations(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetTotalViolations; a failed call surfaces
            ' here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTotalViolationsAsync(ByVal vVendorId As String)
            ' Uses a Nothing user state, like the other short Async overloads.
            Me.GetTotalViolationsAsync(vVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTotalViolationsAsync(ByVal vVendorId As String, ByVal userState As Object)
            ' Creates the delegate lazily, as in the other Async methods, so repeated calls share
            ' one callback.
            If (Me.GetTotalViolationsOperationCompleted Is Nothing) Then
                Me.GetTotalViolationsOperationCompleted = AddressOf Me.OnGetTotalViolationsOperationCompleted
            End If
            ' The operation name string must match the one used by the blocking and Begin paths.
            Me.InvokeAsync("GetTotalViolations", New Object() {vVendorId}, Me.GetTotalViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTotalViolationsOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, a finished GetTotalViolations call is silently
            ' discarded.
            If (Not (Me.GetTotalViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array; reading the string from it is left
                ' to that class.
                RaiseEvent GetTotalViolationsCompleted(Me, New GetTotalViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateViolationForViolationAlertFlag", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function UpdateViolationForViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String) As String
            ' Sends three strings in the order vendor, violation ids, flag. vViolationIds travels
            ' as one string value with no splitting or checking on this side.
            Dim results() As Object = Me.Invoke("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag})
            ' The service's reply comes back as a string; this method attaches no meaning to its
            ' contents.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateViolationForViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the three values in the same order as the blocking
            ' call, or the service receives them in the wrong parameters.
            Return Me.BeginInvoke("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateViolationForViolationAlertFlag(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the update finishes if it has not already, then rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateViolationForViolationAlertFlagAsync(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String)
            ' Forwards to the four-argument overload with Nothing as the state.
            Me.UpdateViolationForViolationAlertFlagAsync(VvendorId, vViolationIds, vFlag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateViolationForViolationAlertFlagAsync(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String, ByVal userState As Object)
            ' Creates the delegate on first use and reuses it for every later update request.
            If (Me.UpdateViolationForViolationAlertFlagOperationCompleted Is Nothing) Then
                Me.UpdateViolationForViolationAlertFlagOperationCompleted = AddressOf Me.OnUpdateViolationForViolationAlertFlagOperationCompleted
            End If
            ' Returns before the update reaches the service, so callers must wait for the
            ' Completed event before assuming the flag changed.
            Me.InvokeAsync("UpdateViolationForViolationAlertFlag", New Object() {VvendorId, vViolationIds, vFlag}, Me.UpdateViolationForViolationAlertFlagOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateViolationForViolationAlertFlagOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, an update failure reported here goes unnoticed.
            If (Not (Me.UpdateViolationForViolationAlertFlagCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Error into the typed args, so a handler sees a remote failure there
                ' rather than as a thrown exception.
                RaiseEvent UpdateViolationForViolationAlertFlagCompleted(Me, New UpdateViolationForViolationAlertFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckReturnBuyComplianceBuySerialNo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function CheckReturnBuyComplianceBuySerialNo(ByVal SerialNo As String) As String
            ' Sends only the serial number; an empty or Nothing value is passed through unchecked.
            Dim results() As Object = Me.Invoke("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckReturnBuyComplianceBuySerialNo(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single-argument array as the blocking call.
            Return Me.BeginInvoke("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckReturnBuyComplianceBuySerialNo(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call, just as the blocking method would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckReturnBuyComplianceBuySerialNoAsync(ByVal SerialNo As String)
            ' Uses a Nothing user state, so overlapping checks are indistinguishable in the
            ' handler.
            Me.CheckReturnBuyComplianceBuySerialNoAsync(SerialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckReturnBuyComplianceBuySerialNoAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' Creates the completion delegate once and caches it for every later check.
            If (Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted Is Nothing) Then
                Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted = AddressOf Me.OnCheckReturnBuyComplianceBuySerialNoOperationCompleted
            End If
            ' The callback fires later, on completion, and raises
            ' CheckReturnBuyComplianceBuySerialNoCompleted.
            Me.InvokeAsync("CheckReturnBuyComplianceBuySerialNo", New Object() {SerialNo}, Me.CheckReturnBuyComplianceBuySerialNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckReturnBuyComplianceBuySerialNoOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens, so the result is lost.
            If (Not (Me.CheckReturnBuyComplianceBuySerialNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the cancelled flag and user state unchanged from the framework args.
                RaiseEvent CheckReturnBuyComplianceBuySerialNoCompleted(Me, New CheckReturnBuyComplianceBuySerialNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteReturnedComplianceBuyViolati"& _ 
            "on", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function DeleteReturnedComplianceBuyViolation(ByVal ViolationID As Integer) As String
            ' Unlike the other operations the id is an Integer, so it is serialised as an XML int
            ' rather than a string. The SOAP action above is split over two source lines with &,
            ' which joins it into one unbroken string.
            Dim results() As Object = Me.Invoke("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID})
            ' The deletion reply is a string and is returned as received.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteReturnedComplianceBuyViolation(ByVal ViolationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer id is boxed into the object array exactly as in the blocking call.
            Return Me.BeginInvoke("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteReturnedComplianceBuyViolation(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and rethrows the outcome of the delete started by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedComplianceBuyViolationAsync(ByVal ViolationID As Integer)
            ' Forwards with Nothing as the state.
            Me.DeleteReturnedComplianceBuyViolationAsync(ViolationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedComplianceBuyViolationAsync(ByVal ViolationID As Integer, ByVal userState As Object)
            ' Creates the delegate lazily, once per proxy instance, like the other operations.
            If (Me.DeleteReturnedComplianceBuyViolationOperationCompleted Is Nothing) Then
                Me.DeleteReturnedComplianceBuyViolationOperationCompleted = AddressOf Me.OnDeleteReturnedComplianceBuyViolationOperationCompleted
            End If
            ' Returns before the delete is done; only the Completed event confirms the outcome.
            Me.InvokeAsync("DeleteReturnedComplianceBuyViolation", New Object() {ViolationID}, Me.DeleteReturnedComplianceBuyViolationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReturnedComplianceBuyViolationOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a failed delete is not reported anywhere.
            If (Not (Me.DeleteReturnedComplianceBuyViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the framework outcome into the delete-specific args type.
                RaiseEvent DeleteReturnedComplianceBuyViolationCompleted(Me, New DeleteReturnedComplianceBuyViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigator", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetComplianceBuyInvestigator() As System.Data.DataSet
            ' New Object(-1) {} declares an array whose upper bound is -1, that is zero elements,
            ' because this operation takes no parameters.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigator", New Object(-1) {})
            ' The reply is deserialised into a DataSet; if element 0 holds some other type, the
            ' cast throws InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplianceBuyInvestigator(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array on the Begin path.
            Return Me.BeginInvoke("GetComplianceBuyInvestigator", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplianceBuyInvestigator(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any call failure before the cast below runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyInvestigatorAsync()
            ' Forwards with Nothing as the state.
            Me.GetComplianceBuyInvestigatorAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyInvestigatorAsync(ByVal userState As Object)
            ' Creates the delegate once and caches it for repeated DataSet requests.
            If (Me.GetComplianceBuyInvestigatorOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyInvestigatorOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorOperationCompleted
            End If
            ' The empty array keeps the request's shape identical to the blocking call.
            Me.InvokeAsync("GetComplianceBuyInvestigator", New Object(-1) {}, Me.GetComplianceBuyInvestigatorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyInvestigatorOperationCompleted(ByVal arg As Object)
            ' A finished request with no subscriber is discarded.
            If (Not (Me.GetComplianceBuyInvestigatorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside Results until the typed args extract it.
                RaiseEvent GetComplianceBuyInvestigatorCompleted(Me, New GetComplianceBuyInvestigatorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetContractPeriodDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetContractPeriodDates(ByVal VendorID As String) As System.Data.DataSet
            ' The vendor id is the only argument; the reply is expected to be a DataSet.
            Dim results() As Object = Me.Invoke("GetContractPeriodDates", New Object() {VendorID})
            ' Casting element 0 gives the DataSet the service returned, or Nothing if it sent
            ' none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContractPeriodDates(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Name and argument order match GetContractPeriodDates.
            Return Me.BeginInvoke("GetContractPeriodDates", New Object() {VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContractPeriodDates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must be given the IAsyncResult from BeginGetContractPeriodDates.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetContractPeriodDatesAsync(ByVal VendorID As String)
            ' Forwards with Nothing as the state.
            Me.GetContractPeriodDatesAsync(VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetContractPeriodDatesAsync(ByVal VendorID As String, ByVal userState As Object)
            ' Creates the completion delegate on first use and reuses it afterwards.
            If (Me.GetContractPeriodDatesOperationCompleted Is Nothing) Then
                Me.GetContractPeriodDatesOperationCompleted = AddressOf Me.OnGetContractPeriodDatesOperationCompleted
            End If
            ' The cached delegate receives the outcome once the call finishes, carrying userState
            ' back with it.
            Me.InvokeAsync("GetContractPeriodDates", New Object() {VendorID}, Me.GetContractPeriodDatesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
