' Calls remote SOAP operations by name over the SoapHttpClientProtocol base, and each reply comes
' back as one String. An operation is offered in up to three shapes: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based overload pair
' through InvokeAsync. The event-based shape keeps one SendOrPostCallback field per operation on
' the instance, created on first use. That delegate routes the finished call into a private
' handler, which raises the matching Completed event only when someone has subscribed. The
' operation name passed to the base must equal the attributed method's name, because the base
' finds the SOAP binding metadata by that name.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for the GetHighCostVendorSummaryByFITypeReportData event-based call.
        ''' The base invokes it through the stored SendOrPostCallback once the reply has been read
        ''' or the call has failed.
        ''' </summary>
        Private Sub OnGetHighCostVendorSummaryByFITypeReportDataOperationCompleted(ByVal arg As Object)
            ' GetHighCostVendorSummaryByFITypeReportDataCompletedEvent is the hidden backing field
            ' VB creates for the event of that name. It is Nothing while no handler is attached,
            ' and then the finished call's result and any error are dropped without notice.
            If (Not (Me.GetHighCostVendorSummaryByFITypeReportDataCompletedEvent) Is Nothing) Then
                ' arg is typed Object only because SendOrPostCallback takes a single Object. The
                ' base passes an InvokeCompletedEventArgs here, so the narrowing CType matches
                ' what arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is forwarded with Error, Cancelled and UserState. A
                ' failure therefore reaches subscribers inside the event arguments, not as an
                ' exception thrown from this handler.
                RaiseEvent GetHighCostVendorSummaryByFITypeReportDataCompleted(Me, New GetHighCostVendorSummaryByFITypeReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SoapDocumentMethodAttribute supplies the SOAPAction header, the request and response
        ''' namespaces, literal XML and wrapped parameters. The request body is one element named
        ''' after the method, with one child per parameter named exactly as the parameter, so
        ''' renaming a parameter changes the XML the service receives. CompressionSoapExtension sits
        ''' on every web method in this class, and the order of the two attributes has no effect.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorPeerGroupPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorPeerGroupPriceLists() As String
            ' New Object(-1) {} is a zero-length array, because a VB array bound is the last
            ' index: -1 gives length 0, matching an operation with no parameters. Invoke blocks
            ' until the reply is read and throws on a SOAP fault or a transport failure.
            Dim results() As Object = Me.Invoke("GetVendorPeerGroupPriceLists", New Object(-1) {})
            ' Index 0 of the array Invoke returns holds the return value, and any out parameters
            ' (none here) would follow it. CType of a Nothing reply yields Nothing rather than
            ' failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback runs when the reply arrives, and
        ''' asyncState rides on the returned IAsyncResult, which must later be handed to
        ''' EndGetVendorPeerGroupPriceLists.
        ''' </summary>
        Public Function BeginGetVendorPeerGroupPriceLists(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorPeerGroupPriceLists", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only an IAsyncResult from BeginGetVendorPeerGroupPriceLists. EndInvoke waits if
        ''' the call is still running and rethrows any failure here, not in Begin.
        ''' </summary>
        Public Function EndGetVendorPeerGroupPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shortcut that passes Nothing as userState, so the Completed event reports UserState as
        ''' Nothing for calls made this way.
        ''' </summary>
        Public Overloads Sub GetVendorPeerGroupPriceListsAsync()
            Me.GetVendorPeerGroupPriceListsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the Completed event, and the base also uses it as the
        ''' key of the outstanding call. Calls that overlap therefore need distinct userState
        ''' values.
        ''' </summary>
        Public Overloads Sub GetVendorPeerGroupPriceListsAsync(ByVal userState As Object)
            ' The delegate field is filled on first use and then reused by every later call on
            ' this instance, so all calls of this operation share one completion route.
            If (Me.GetVendorPeerGroupPriceListsOperationCompleted Is Nothing) Then
                Me.GetVendorPeerGroupPriceListsOperationCompleted = AddressOf Me.OnGetVendorPeerGroupPriceListsOperationCompleted
            End If
            ' InvokeAsync returns at once. The base later posts the delegate through the
            ' synchronization context captured at this call, so in a UI application the Completed
            ' event fires on the thread that started the call.
            Me.InvokeAsync("GetVendorPeerGroupPriceLists", New Object(-1) {}, Me.GetVendorPeerGroupPriceListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorPeerGroupPriceListsOperationCompleted(ByVal arg As Object)
            ' Same check as the handler above: with nobody subscribed to
            ' GetVendorPeerGroupPriceListsCompleted, the reply is discarded.
            If (Not (Me.GetVendorPeerGroupPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorPeerGroupPriceListsCompleted(Me, New GetVendorPeerGroupPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding shape as the operation above, with the attributes listed in reverse order,
        ''' which VB ignores. This operation also sends no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplaintTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetComplaintTypes() As String
            ' Invoke finds GetComplaintTypes' SOAP metadata by this string, so the string must
            ' change together with the method name if either is renamed.
            Dim results() As Object = Me.Invoke("GetComplaintTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. The IAsyncResult it returns is the only valid argument for
        ''' EndGetComplaintTypes.
        ''' </summary>
        Public Function BeginGetComplaintTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplaintTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call begun above completes, then unwraps element 0 as the String reply.
        ''' A failed call throws here.
        ''' </summary>
        Public Function EndGetComplaintTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetComplaintTypesAsync()
            Me.GetComplaintTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other event-based overloads, but with its own field, so
        ''' completions of this operation never raise another operation's event.
        ''' </summary>
        Public Overloads Sub GetComplaintTypesAsync(ByVal userState As Object)
            If (Me.GetComplaintTypesOperationCompleted Is Nothing) Then
                Me.GetComplaintTypesOperationCompleted = AddressOf Me.OnGetComplaintTypesOperationCompleted
            End If
            Me.InvokeAsync("GetComplaintTypes", New Object(-1) {}, Me.GetComplaintTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base's completion arguments into GetComplaintTypesCompleted, and only when
        ''' that event has a subscriber.
        ''' </summary>
        Private Sub OnGetComplaintTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComplaintTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplaintTypesCompleted(Me, New GetComplaintTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one string parameter, written as a complaintType child inside the wrapper element.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplaintType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveComplaintType(ByVal complaintType As String) As String
            ' The argument goes into a one-element array. Array position, not name, pairs each
            ' value with the method's parameters, so the order must follow the signature.
            Dim results() As Object = Me.Invoke("SaveComplaintType", New Object() {complaintType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' complaintType is placed in the request array at call time, and the extra callback and
        ''' asyncState arguments are not sent to the service.
        ''' </summary>
        Public Function BeginSaveComplaintType(ByVal complaintType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveComplaintType", New Object() {complaintType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any failure of the SaveComplaintType call begun above, and element 0
        ''' is the reply.
        ''' </summary>
        Public Function EndSaveComplaintType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so results arrive with UserState Nothing.
        ''' </summary>
        Public Overloads Sub SaveComplaintTypeAsync(ByVal complaintType As String)
            Me.SaveComplaintTypeAsync(complaintType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The parameter array built here must have the same contents and order as the blocking
        ''' SaveComplaintType builds, because both paths use the same SOAP metadata.
        ''' </summary>
        Public Overloads Sub SaveComplaintTypeAsync(ByVal complaintType As String, ByVal userState As Object)
            If (Me.SaveComplaintTypeOperationCompleted Is Nothing) Then
                Me.SaveComplaintTypeOperationCompleted = AddressOf Me.OnSaveComplaintTypeOperationCompleted
            End If
            ' Returns without waiting, and the reply reaches callers only through
            ' SaveComplaintTypeCompleted.
            Me.InvokeAsync("SaveComplaintType", New Object() {complaintType}, Me.SaveComplaintTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no handler attached to SaveComplaintTypeCompleted, nothing observes whether the
        ''' call succeeded.
        ''' </summary>
        Private Sub OnSaveComplaintTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveComplaintTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplaintTypeCompleted(Me, New SaveComplaintTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an Integer and a Boolean, each as a child element named after its parameter.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolations(ByVal parentId As Integer, ByVal isEvent As Boolean) As String
            ' Worked example: GetViolations(42, True) builds {42, True}, boxing the Integer and
            ' the Boolean. The serializer reads the values back against the signature, so the
            ' order must stay parentId then isEvent.
            Dim results() As Object = Me.Invoke("GetViolations", New Object() {parentId, isEvent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two values in the same order as the blocking call, with callback and asyncState
        ''' appended only for the base.
        ''' </summary>
        Public Function BeginGetViolations(ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolations", New Object() {parentId, isEvent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginGetViolations, and a SOAP fault from that call surfaces here as an
        ''' exception.
        ''' </summary>
        Public Function EndGetViolations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetViolationsAsync(ByVal parentId As Integer, ByVal isEvent As Boolean)
            Me.GetViolationsAsync(parentId, isEvent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses GetViolationsOperationCompleted, which is set once per instance and shared by every
        ''' later GetViolationsAsync call.
        ''' </summary>
        Public Overloads Sub GetViolationsAsync(ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal userState As Object)
            If (Me.GetViolationsOperationCompleted Is Nothing) Then
                Me.GetViolationsOperationCompleted = AddressOf Me.OnGetViolationsOperationCompleted
            End If
            ' The value types are boxed into the Object array here, as in the blocking form.
            Me.InvokeAsync("GetViolations", New Object() {parentId, isEvent}, Me.GetViolationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetViolationsCompleted only when it has a subscriber, and otherwise the reply is
        ''' ignored.
        ''' </summary>
        Private Sub OnGetViolationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationsCompleted(Me, New GetViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an array of MonitoringArea, which the XML serializer writes as one MonitoringAreas
        ''' element holding one child per array entry.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationsByArea(ByVal MonitoringAreas() As MonitoringArea) As String
            ' The whole array is a single element of the parameter array, not spread out: New
            ' Object() {MonitoringAreas} has length 1 even when MonitoringAreas holds many
            ' entries.
            Dim results() As Object = Me.Invoke("GetViolationsByArea", New Object() {MonitoringAreas})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The caller's MonitoringArea array is referenced by the request array, so changing its
        ''' contents before the request is written could alter what is sent.
        ''' </summary>
        Public Function BeginGetViolationsByArea(ByVal MonitoringAreas() As MonitoringArea, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationsByArea", New Object() {MonitoringAreas}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun above. Any failure is thrown here, and element 0 is the reply.
        ''' </summary>
        Public Function EndGetViolationsByArea(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetViolationsByAreaAsync(ByVal MonitoringAreas() As MonitoringArea)
            Me.GetViolationsByAreaAsync(MonitoringAreas, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnGetViolationsByAreaOperationCompleted, following the same pattern as the
        ''' other operations.
        ''' </summary>
        Public Overloads Sub GetViolationsByAreaAsync(ByVal MonitoringAreas() As MonitoringArea, ByVal userState As Object)
            If (Me.GetViolationsByAreaOperationCompleted Is Nothing) Then
                Me.GetViolationsByAreaOperationCompleted = AddressOf Me.OnGetViolationsByAreaOperationCompleted
            End If
            ' Wraps the array once more, exactly as the blocking call does, so both paths send
            ' identical bodies.
            Me.InvokeAsync("GetViolationsByArea", New Object() {MonitoringAreas}, Me.GetViolationsByAreaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no GetViolationsByAreaCompleted subscriber, the result is lost.
        ''' </summary>
        Private Sub OnGetViolationsByAreaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationsByAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationsByAreaCompleted(Me, New GetViolationsByAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape as GetViolationsByArea, one MonitoringArea array, but a different
        ''' operation name and SOAPAction, so the service tells the two apart by action and wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAbuses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAbuses(ByVal MonitoringAreas() As MonitoringArea) As String
            ' The name string selects the GetAbuses metadata, and the single array is wrapped as
            ' one argument.
            Dim results() As Object = Me.Invoke("GetAbuses", New Object() {MonitoringAreas})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start, to be finished with EndGetAbuses.
        ''' </summary>
        Public Function BeginGetAbuses(ByVal MonitoringAreas() As MonitoringArea, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAbuses", New Object() {MonitoringAreas}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the call and returns element 0 cast to String.
        ''' </summary>
        Public Function EndGetAbuses(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAbusesAsync(ByVal MonitoringAreas() As MonitoringArea)
            Me.GetAbusesAsync(MonitoringAreas, Nothing)
        End Sub
        
        ''' <summary>
        ''' Its delegate field is separate from the one for GetViolationsByArea, even though the
        ''' parameters match.
        ''' </summary>
        Public Overloads Sub GetAbusesAsync(ByVal MonitoringAreas() As MonitoringArea, ByVal userState As Object)
            If (Me.GetAbusesOperationCompleted Is Nothing) Then
                Me.GetAbusesOperationCompleted = AddressOf Me.OnGetAbusesOperationCompleted
            End If
            ' Starts the call and returns at once, and the outcome arrives through
            ' GetAbusesCompleted.
            Me.InvokeAsync("GetAbuses", New Object() {MonitoringAreas}, Me.GetAbusesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAbusesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetAbusesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAbusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAbusesCompleted(Me, New GetAbusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire element takes this parameter's lowercase spelling, vendorid, unlike VendorID in
        ''' SearchForVoucherBatches. XML names are case-sensitive, so the two spellings are not
        ''' interchangeable.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsForVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationsForVendor(ByVal vendorid As String) As String
            ' One string argument, sent under the vendorid element.
            Dim results() As Object = Me.Invoke("GetViolationsForVendor", New Object() {vendorid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start, and the returned IAsyncResult must reach EndGetViolationsForVendor.
        ''' </summary>
        Public Function BeginGetViolationsForVendor(ByVal vendorid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationsForVendor", New Object() {vendorid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if needed, rethrows failures, and returns element 0.
        ''' </summary>
        Public Function EndGetViolationsForVendor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetViolationsForVendorAsync(ByVal vendorid As String)
            Me.GetViolationsForVendorAsync(vendorid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the completion delegate on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub GetViolationsForVendorAsync(ByVal vendorid As String, ByVal userState As Object)
            If (Me.GetViolationsForVendorOperationCompleted Is Nothing) Then
                Me.GetViolationsForVendorOperationCompleted = AddressOf Me.OnGetViolationsForVendorOperationCompleted
            End If
            ' The argument array matches the blocking form, so both paths send the same body.
            Me.InvokeAsync("GetViolationsForVendor", New Object() {vendorid}, Me.GetViolationsForVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without a GetViolationsForVendorCompleted subscriber, the reply is discarded.
        ''' </summary>
        Private Sub OnGetViolationsForVendorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationsForVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationsForVendorCompleted(Me, New GetViolationsForVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three strings as VendorID, VoucherBatchID and Status children, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherBatches", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SearchForVoucherBatches(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String) As String
            ' The order VendorID, VoucherBatchID, Status must match the signature. Swapping two of
            ' these strings would still compile, yet each value would then travel under the
            ' other's element name.
            Dim results() As Object = Me.Invoke("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three values in the same order, plus the base's callback and state.
        ''' </summary>
        Public Function BeginSearchForVoucherBatches(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the search begun above, and any failure is thrown here.
        ''' </summary>
        Public Function EndSearchForVoucherBatches(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SearchForVoucherBatchesAsync(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String)
            Me.SearchForVoucherBatchesAsync(VendorID, VoucherBatchID, Status, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps the same argument order as the blocking SearchForVoucherBatches.
        ''' </summary>
        Public Overloads Sub SearchForVoucherBatchesAsync(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String, ByVal userState As Object)
            If (Me.SearchForVoucherBatchesOperationCompleted Is Nothing) Then
                Me.SearchForVoucherBatchesOperationCompleted = AddressOf Me.OnSearchForVoucherBatchesOperationCompleted
            End If
            ' Starts the call, and the result comes back through SearchForVoucherBatchesCompleted.
            Me.InvokeAsync("SearchForVoucherBatches", New Object() {VendorID, VoucherBatchID, Status}, Me.SearchForVoucherBatchesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SearchForVoucherBatchesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSearchForVoucherBatchesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchForVoucherBatchesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchForVoucherBatchesCompleted(Me, New SearchForVoucherBatchesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one string parameter, sent as a VoucherReconciliationID child of the wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVoucherReconciliationRejections", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVoucherReconciliationRejections(ByVal VoucherReconciliationID As String) As String
            ' Single-element parameter array keyed to the GetVoucherReconciliationRejections
            ' metadata by name.
            Dim results() As Object = Me.Invoke("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start, finished by EndGetVoucherReconciliationRejections.
        ''' </summary>
        Public Function BeginGetVoucherReconciliationRejections(ByVal VoucherReconciliationID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure and returns element 0 as the String reply.
        ''' </summary>
        Public Function EndGetVoucherReconciliationRejections(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVoucherReconciliationRejectionsAsync(ByVal VoucherReconciliationID As String)
            Me.GetVoucherReconciliationRejectionsAsync(VoucherReconciliationID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds its own completion delegate once per instance.
        ''' </summary>
        Public Overloads Sub GetVoucherReconciliationRejectionsAsync(ByVal VoucherReconciliationID As String, ByVal userState As Object)
            If (Me.GetVoucherReconciliationRejectionsOperationCompleted Is Nothing) Then
                Me.GetVoucherReconciliationRejectionsOperationCompleted = AddressOf Me.OnGetVoucherReconciliationRejectionsOperationCompleted
            End If
            ' Builds the same one-element array as the blocking form.
            Me.InvokeAsync("GetVoucherReconciliationRejections", New Object() {VoucherReconciliationID}, Me.GetVoucherReconciliationRejectionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only a subscriber to GetVoucherReconciliationRejectionsCompleted ever sees this result.
        ''' </summary>
        Private Sub OnGetVoucherReconciliationRejectionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVoucherReconciliationRejectionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVoucherReconciliationRejectionsCompleted(Me, New GetVoucherReconciliationRejectionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: SerialNo is a String and VoucherBatchID an Integer, whereas
        ''' SearchForVoucherBatches sends VoucherBatchID as a String. The same element name
        ''' therefore carries a different schema type in each operation.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherDetail", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchForVoucherDetail(ByVal SerialNo As String, ByVal VoucherBatchID As Integer) As String
            ' Worked example: SearchForVoucherDetail("A1", 7) builds {"A1", 7}, with 7 boxed as
            ' Integer, sent as SerialNo then VoucherBatchID.
            Dim results() As Object = Me.Invoke("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two values in the same order as the blocking form.
        ''' </summary>
        Public Function BeginSearchForVoucherDetail(ByVal SerialNo As String, ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure and unwraps element 0.
        ''' </summary>
        Public Function EndSearchForVoucherDetail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SearchForVoucherDetailAsync(ByVal SerialNo As String, ByVal VoucherBatchID As Integer)
            Me.SearchForVoucherDetailAsync(SerialNo, VoucherBatchID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds OnSearchForVoucherDetailOperationCompleted on first use.
        ''' </summary>
        Public Overloads Sub SearchForVoucherDetailAsync(ByVal SerialNo As String, ByVal VoucherBatchID As Integer, ByVal userState As Object)
            If (Me.SearchForVoucherDetailOperationCompleted Is Nothing) Then
                Me.SearchForVoucherDetailOperationCompleted = AddressOf Me.OnSearchForVoucherDetailOperationCompleted
            End If
            ' Starts the call without waiting, and the outcome arrives through
            ' SearchForVoucherDetailCompleted.
            Me.InvokeAsync("SearchForVoucherDetail", New Object() {SerialNo, VoucherBatchID}, Me.SearchForVoucherDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SearchForVoucherDetailCompleted only when it has a subscriber.
        ''' </summary>
        Private Sub OnSearchForVoucherDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchForVoucherDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchForVoucherDetailCompleted(Me, New SearchForVoucherDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction string is split across two lines with &amp; and _ only for length, and
        ''' the pieces join into one action value that ends in the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherReconciliationVie"& _ 
            "wItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SearchForVoucherReconciliationViewItems(ByVal SerialNo As String, ByVal DistributionItemID As Integer) As String
            ' Sends SerialNo as a string and DistributionItemID as a boxed Integer, in that order.
            Dim results() As Object = Me.Invoke("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same arguments and order as the blocking call, plus callback and asyncState for the
        ''' base.
        ''' </summary>
        Public Function BeginSearchForVoucherReconciliationViewItems(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun above, rethrowing any failure and returning element 0.
        ''' </summary>
        Public Function EndSearchForVoucherReconciliationViewItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing as userState, so UserState in the
        ''' completion is Nothing.
        ''' </summary>
        Public Overloads Sub SearchForVoucherReconciliationViewItemsAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer)
            Me.SearchForVoucherReconciliationViewItemsAsync(SerialNo, DistributionItemID, Nothing)
        End Sub
        
    End Class
    
End Namespace
