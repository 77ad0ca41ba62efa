' Client-side SOAP calls that send vendor, monitoring-visit, scan-document and inventory-audit
' requests to a remote VendorServices endpoint, each returning the service's reply as a String.
' Every operation offers three call styles on the SoapHttpClientProtocol base: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and event-based Async
' overloads through InvokeAsync. In the event style, the Async overload stores a delegate to a
' private On...OperationCompleted handler the first time it runs. The base class calls that
' handler when the reply arrives, and the handler wraps the InvokeCompletedEventArgs in the
' operation's own event-args type and raises the matching Completed event if a handler is
' attached. Each Begin call must be finished by passing its IAsyncResult to the End method of the
' same operation, because End is where the reply is read and any failure is thrown.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitCompleted", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMonitoringVisitCompleted(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean) As String
            ' Invoke blocks the calling thread until the reply is read. It looks up the SOAP
            ' metadata by this string, which must equal the method's own name, so renaming the
            ' method without changing the string breaks the call. The array is matched to the
            ' declared parameters by position, so its order must follow the signature. In the
            ' Wrapped literal style, the parameter names become the XML element names that are
            ' sent, so renaming a parameter changes the request.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent})
            ' Invoke returns the reply's return value at index 0, followed by any out values; this
            ' operation has none, so only index 0 is read. A SOAP fault or transport error is
            ' thrown from Invoke and never reaches this line. If the reply value is Nothing, CType
            ' returns Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitoringVisitCompleted(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke sends the same request without blocking and returns at once. The
            ' callback runs when the reply arrives, and asyncState comes back unchanged as
            ' IAsyncResult.AsyncState.
            Return Me.BeginInvoke("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitoringVisitCompleted(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running. Any fault or transport exception
            ' from the background request is thrown here, not from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is unpacked from index 0 as in the blocking form, so both styles return
            ' the same string for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitCompletedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean)
            ' Passes Nothing as userState, so the event args cannot tell overlapping calls apart;
            ' callers that run several calls at once should use the overload that takes userState.
            Me.SaveMonitoringVisitCompletedAsync(startDate, parentId, vendorId, isEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitCompletedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field, so later
            ' calls on this proxy instance reuse one delegate instead of creating one per call.
            If (Me.SaveMonitoringVisitCompletedOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitCompletedOperationCompleted = AddressOf Me.OnSaveMonitoringVisitCompletedOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply arrives, the base class calls the
            ' stored delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured when the call started, so in a UI application the Completed event
            ' runs on the thread that started the call. userState is carried through unchanged as
            ' UserState.
            Me.InvokeAsync("SaveMonitoringVisitCompleted", New Object() {startDate, parentId, vendorId, isEvent}, Me.SaveMonitoringVisitCompletedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync takes a SendOrPostCallback, which passes its argument as Object; this
        ''' handler runs once for each InvokeAsync call of this operation.
        ''' </summary>
        Private Sub OnSaveMonitoringVisitCompletedOperationCompleted(ByVal arg As Object)
            ' SaveMonitoringVisitCompletedCompletedEvent is the backing field VB creates for the
            ' event, and it is Nothing when no handler is attached. In that case no event args are
            ' built, and the reply or error of the finished call is discarded.
            If (Not (Me.SaveMonitoringVisitCompletedCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always passes this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific event
                ' args, so handlers should check Error and Cancelled before they use the reply.
                RaiseEvent SaveMonitoringVisitCompletedCompleted(Me, New SaveMonitoringVisitCompletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScanDocumentActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveScanDocumentActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean) As String
            ' Takes the same four arguments, in the same order, as SaveMonitoringVisitCompleted;
            ' only this string selects a different SOAP operation, so a wrong name would send
            ' identical data to the wrong service method with no compile-time error.
            Dim results() As Object = Me.Invoke("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent})
            ' The reply at index 0 is only converted to String, so the text reaches the caller
            ' exactly as it was deserialized.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveScanDocumentActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must keep the same order as in the blocking call, or the
            ' asynchronous request would differ from the synchronous one.
            Return Me.BeginInvoke("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveScanDocumentActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginSaveScanDocumentActivity; called
            ' before the reply arrives, it blocks until completion.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveScanDocumentActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean)
            ' Forwards to the userState overload, so the whole event-based path for this operation
            ' lives in one method.
            Me.SaveScanDocumentActivityAsync(startDate, parentId, vendorId, isEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScanDocumentActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean, ByVal userState As Object)
            ' The Nothing check makes the setup happen once: the first Async call creates the
            ' delegate, and every later call reuses it.
            If (Me.SaveScanDocumentActivityOperationCompleted Is Nothing) Then
                Me.SaveScanDocumentActivityOperationCompleted = AddressOf Me.OnSaveScanDocumentActivityOperationCompleted
            End If
            ' All calls of this operation share one delegate and one Completed event, so a handler
            ' can tell overlapping calls apart only through e.UserState.
            Me.InvokeAsync("SaveScanDocumentActivity", New Object() {startDate, parentId, vendorId, isEvent}, Me.SaveScanDocumentActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScanDocumentActivityOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of SaveScanDocumentActivityCompleted; with no subscribers,
            ' the reply is never unpacked.
            If (Not (Me.SaveScanDocumentActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with Me as sender, so one handler attached to several proxy instances can
                ' tell which instance finished.
                RaiseEvent SaveScanDocumentActivityCompleted(Me, New SaveScanDocumentActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorEvent(ByVal EventId As Integer) As String
            ' A one-element array carrying EventId. Under the Wrapped style, the request element
            ' takes the parameter's name, EventId with a lower-case d, unlike EventID in
            ' GetInventoryAuditByEventID. XML names are case-sensitive, so each spelling must stay
            ' as it is.
            Dim results() As Object = Me.Invoke("GetVendorEvent", New Object() {EventId})
            ' The Integer argument was boxed into the Object array and serialized as an XML
            ' integer; the reply comes back as a string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorEvent(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetVendorEvent without blocking; the single EventId is packed in the same
            ' one-element array as in the blocking form.
            Return Me.BeginInvoke("GetVendorEvent", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply for the matching BeginGetVendorEvent, or throws the error that
            ' request met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventAsync(ByVal EventId As Integer)
            ' Uses Nothing as userState, so completion handlers cannot tell this call apart from
            ' other calls of the same operation.
            Me.GetVendorEventAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused by every later
            ' GetVendorEventAsync call.
            If (Me.GetVendorEventOperationCompleted Is Nothing) Then
                Me.GetVendorEventOperationCompleted = AddressOf Me.OnGetVendorEventOperationCompleted
            End If
            ' The call returns at once; the reply reaches OnGetVendorEventOperationCompleted
            ' through the stored delegate.
            Me.InvokeAsync("GetVendorEvent", New Object() {EventId}, Me.GetVendorEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorEventOperationCompleted(ByVal arg As Object)
            ' Skips all work when GetVendorEventCompleted has no handlers.
            If (Not (Me.GetVendorEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args carry the untouched InvokeCompletedEventArgs values,
                ' including any Error.
                RaiseEvent GetVendorEventCompleted(Me, New GetVendorEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditDatasetForFoodItemExcelE" & _
            "xport", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInvAuditDatasetForFoodItemExcelExport() As String
            Dim results() As Object = Me.Invoke("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {})
            ' Although the name speaks of a dataset, the reply is read and returned only as a
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditDatasetForFoodItemExcelExport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array; callback and asyncState are the only inputs.
            Return Me.BeginInvoke("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditDatasetForFoodItemExcelExport(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads the reply of the matching Begin call; any fault from the request is thrown
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForFoodItemExcelExportAsync()
            ' The no-argument overload only adds a Nothing userState.
            Me.GetInvAuditDatasetForFoodItemExcelExportAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForFoodItemExcelExportAsync(ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate, as in the other operations.
            If (Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted Is Nothing) Then
                Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted = AddressOf Me.OnGetInvAuditDatasetForFoodItemExcelExportOperationCompleted
            End If
            ' Starts the request with the empty argument array and returns at once.
            Me.InvokeAsync("GetInvAuditDatasetForFoodItemExcelExport", New Object(-1) {}, Me.GetInvAuditDatasetForFoodItemExcelExportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAuditDatasetForFoodItemExcelExportOperationCompleted(ByVal arg As Object)
            ' Nothing is unpacked unless GetInvAuditDatasetForFoodItemExcelExportCompleted has a
            ' handler.
            If (Not (Me.GetInvAuditDatasetForFoodItemExcelExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass into the typed args unchanged.
                RaiseEvent GetInvAuditDatasetForFoodItemExcelExportCompleted(Me, New GetInvAuditDatasetForFoodItemExcelExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditDatasetForUPCExcelExport", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInvAuditDatasetForUPCExcelExport() As String
            ' Sends a zero-length argument array (upper bound -1); its SOAPAction, unlike the
            ' food-item export's, fits on one line.
            Dim results() As Object = Me.Invoke("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {})
            ' The reply at index 0 is returned as a String with no further processing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditDatasetForUPCExcelExport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the UPC export request without blocking.
            Return Me.BeginInvoke("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditDatasetForUPCExcelExport(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginGetInvAuditDatasetForUPCExcelExport.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForUPCExcelExportAsync()
            Me.GetInvAuditDatasetForUPCExcelExportAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditDatasetForUPCExcelExportAsync(ByVal userState As Object)
            ' The first Async call stores the handler delegate, and later calls reuse it.
            If (Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted Is Nothing) Then
                Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted = AddressOf Me.OnGetInvAuditDatasetForUPCExcelExportOperationCompleted
            End If
            ' Returns at once; completion arrives through
            ' OnGetInvAuditDatasetForUPCExcelExportOperationCompleted.
            Me.InvokeAsync("GetInvAuditDatasetForUPCExcelExport", New Object(-1) {}, Me.GetInvAuditDatasetForUPCExcelExportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAuditDatasetForUPCExcelExportOperationCompleted(ByVal arg As Object)
            ' With no subscribers to GetInvAuditDatasetForUPCExcelExportCompleted, the reply is
            ' dropped.
            If (Not (Me.GetInvAuditDatasetForUPCExcelExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAuditDatasetForUPCExcelExportCompleted(Me, New GetInvAuditDatasetForUPCExcelExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditByEventID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditByEventID(ByVal EventID As Integer) As String
            ' EventID is the element name on the wire here, with a capital D; it must keep this
            ' case to match what the service expects.
            Dim results() As Object = Me.Invoke("GetInventoryAuditByEventID", New Object() {EventID})
            ' The string reply is taken from index 0; no out parameters follow it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryAuditByEventID(ByVal EventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array must match the blocking form, so that both styles send the
            ' same request.
            Return Me.BeginInvoke("GetInventoryAuditByEventID", New Object() {EventID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryAuditByEventID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for completion and throws any error the request met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditByEventIDAsync(ByVal EventID As Integer)
            Me.GetInventoryAuditByEventIDAsync(EventID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditByEventIDAsync(ByVal EventID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.GetInventoryAuditByEventIDOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditByEventIDOperationCompleted = AddressOf Me.OnGetInventoryAuditByEventIDOperationCompleted
            End If
            ' userState comes back in e.UserState, so callers can match each completion to its
            ' EventID.
            Me.InvokeAsync("GetInventoryAuditByEventID", New Object() {EventID}, Me.GetInventoryAuditByEventIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInventoryAuditByEventIDOperationCompleted(ByVal arg As Object)
            ' Builds event args only when GetInventoryAuditByEventIDCompleted has a handler.
            If (Not (Me.GetInventoryAuditByEventIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryAuditByEventIDCompleted(Me, New GetInventoryAuditByEventIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditAndEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditAndEvent(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean) As String
            ' The seven values are matched to the parameters by position. ParentIsAnEvent and
            ' ChildisAnEvent are both Boolean, and description, invAudit and sOccurence are all
            ' String, so swapping two of either kind still compiles but silently changes the
            ' request. startDate is sent as an XML dateTime value.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent})
            ' Returns the string reply at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryAuditAndEvent(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form must pass the seven values in the same order as the blocking
            ' one.
            Return Me.BeginInvoke("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryAuditAndEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginSaveInventoryAuditAndEvent call; a fault raised by the save is
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAndEventAsync(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean)
            ' Adds a Nothing userState to the seven service arguments.
            Me.SaveInventoryAuditAndEventAsync(startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAndEventAsync(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal userState As Object)
            ' The completion delegate is set up lazily, once per proxy instance.
            If (Me.SaveInventoryAuditAndEventOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditAndEventOperationCompleted = AddressOf Me.OnSaveInventoryAuditAndEventOperationCompleted
            End If
            ' Only the seven values in the array are sent; userState stays on the client and
            ' returns as UserState.
            Me.InvokeAsync("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent}, Me.SaveInventoryAuditAndEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryAuditAndEventOperationCompleted(ByVal arg As Object)
            ' Skips unpacking when no handler is attached to SaveInventoryAuditAndEventCompleted.
            If (Not (Me.SaveInventoryAuditAndEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditAndEventCompleted(Me, New SaveInventoryAuditAndEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditEntries", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditEntries(ByVal InvAuditId As Integer) As String
            ' InvAuditId is the only argument; under the Wrapped style its name becomes the
            ' request element.
            Dim results() As Object = Me.Invoke("GetInventoryAuditEntries", New Object() {InvAuditId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryAuditEntries(ByVal InvAuditId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-argument request without blocking.
            Return Me.BeginInvoke("GetInventoryAuditEntries", New Object() {InvAuditId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryAuditEntries(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditEntriesAsync(ByVal InvAuditId As Integer)
            Me.GetInventoryAuditEntriesAsync(InvAuditId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditEntriesAsync(ByVal InvAuditId As Integer, ByVal userState As Object)
            ' Delegate creation runs only on the first Async call.
            If (Me.GetInventoryAuditEntriesOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditEntriesOperationCompleted = AddressOf Me.OnGetInventoryAuditEntriesOperationCompleted
            End If
            ' The call returns at once, and the reply later reaches
            ' OnGetInventoryAuditEntriesOperationCompleted.
            Me.InvokeAsync("GetInventoryAuditEntries", New Object() {InvAuditId}, Me.GetInventoryAuditEntriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInventoryAuditEntriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryAuditEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryAuditEntriesCompleted(Me, New GetInventoryAuditEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String) As String
            ' VendorStamp and VendorID are both Strings, so transposing them compiles but sends
            ' each value under the other element name.
            Dim results() As Object = Me.Invoke("GetInvAuditLists", New Object() {VendorStamp, VendorID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the VendorStamp, VendorID order of the blocking form.
            Return Me.BeginInvoke("GetInvAuditLists", New Object() {VendorStamp, VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditLists(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here if the GetInvAuditLists request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditListsAsync(ByVal VendorStamp As String, ByVal VendorID As String)
            Me.GetInvAuditListsAsync(VendorStamp, VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditListsAsync(ByVal VendorStamp As String, ByVal VendorID As String, ByVal userState As Object)
            ' One-time delegate setup, shared by every GetInvAuditListsAsync call.
            If (Me.GetInvAuditListsOperationCompleted Is Nothing) Then
                Me.GetInvAuditListsOperationCompleted = AddressOf Me.OnGetInvAuditListsOperationCompleted
            End If
            Me.InvokeAsync("GetInvAuditLists", New Object() {VendorStamp, VendorID}, Me.GetInvAuditListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAuditListsOperationCompleted(ByVal arg As Object)
            ' Only a subscribed GetInvAuditListsCompleted triggers unpacking.
            If (Not (Me.GetInvAuditListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAuditListsCompleted(Me, New GetInvAuditListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorTradeName", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String) As String
            ' Takes the same two string arguments as GetInvAuditLists; the operation name is the
            ' only thing that tells the two requests apart.
            Dim results() As Object = Me.Invoke("GetVendorTradeName", New Object() {VendorStamp, VendorID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the trade-name request with the same argument order as the blocking call.
            Return Me.BeginInvoke("GetVendorTradeName", New Object() {VendorStamp, VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorTradeName(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads index 0 of the finished request's results as the trade-name reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorTradeNameAsync(ByVal VendorStamp As String, ByVal VendorID As String)
            Me.GetVendorTradeNameAsync(VendorStamp, VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorTradeNameAsync(ByVal VendorStamp As String, ByVal VendorID As String, ByVal userState As Object)
            ' The delegate is stored once and reused by later calls.
            If (Me.GetVendorTradeNameOperationCompleted Is Nothing) Then
                Me.GetVendorTradeNameOperationCompleted = AddressOf Me.OnGetVendorTradeNameOperationCompleted
            End If
            ' Returns at once; userState travels with the call to the Completed event.
            Me.InvokeAsync("GetVendorTradeName", New Object() {VendorStamp, VendorID}, Me.GetVendorTradeNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorTradeNameOperationCompleted(ByVal arg As Object)
            ' No handler attached to GetVendorTradeNameCompleted means the reply is discarded.
            If (Not (Me.GetVendorTradeNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with Me as sender and the completion values copied
                ' unchanged.
                RaiseEvent GetVendorTradeNameCompleted(Me, New GetVendorTradeNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
