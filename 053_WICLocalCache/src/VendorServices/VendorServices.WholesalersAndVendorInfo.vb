' Client-side proxy methods for a SOAP web service about vendors, wholesalers and WIC programs,
' built on SoapHttpClientProtocol. Most operations are offered three ways: a blocking call through
' Invoke, a Begin/End pair for the IAsyncResult pattern, and an event-based ...Async method whose
' completion callback raises a matching ...Completed event. Every path names the remote operation
' by a string and passes the arguments as an object array in parameter order. Every result is read
' from element zero of the returned array. The completion delegates live in instance fields: each
' is created on the first event-based call and reused afterwards.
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
        
        ''' <summary>
        ''' Starts an event-based call and returns at once. The outcome arrives only through the
        ''' GetAvailableWicProgramsCompleted event, so a caller must attach a handler before
        ''' calling. The userState value comes back unchanged in the event args, which lets one
        ''' handler tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetAvailableWicProgramsAsync(ByVal onlyActive As Boolean, ByVal userState As Object)
            ' The callback delegate is built once and cached in a field, so repeated calls reuse
            ' the same instance instead of allocating a new one each time.
            If (Me.GetAvailableWicProgramsOperationCompleted Is Nothing) Then
                Me.GetAvailableWicProgramsOperationCompleted = AddressOf Me.OnGetAvailableWicProgramsOperationCompleted
            End If
            ' The operation name string must match the name under which the service method is
            ' described on this class. Invoke, BeginInvoke and InvokeAsync all look up SOAP
            ' metadata by that name, so a mismatch fails at run time rather than at compile time.
            Me.InvokeAsync("GetAvailableWicPrograms", New Object() {onlyActive}, Me.GetAvailableWicProgramsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context captured at the start of
        ''' the call. It repackages the generic completion data into the operation-specific event
        ''' args.
        ''' </summary>
        Private Sub OnGetAvailableWicProgramsOperationCompleted(ByVal arg As Object)
            ' The test reads the hidden backing field of the event. When no handler is attached,
            ' nothing is raised and the result, including any Error from the call, is silently
            ' discarded.
            If (Not (Me.GetAvailableWicProgramsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs here, so the cast from
                ' Object does not fail.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as they are. A handler
                ' should check Error and Cancelled before reading the typed result, because a
                ' failed or cancelled call has no usable result.
                RaiseEvent GetAvailableWicProgramsCompleted(Me, New GetAvailableWicProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped: the parameter is sent as a child element of a GetWholesalers
        ''' wrapper element in the service namespace, and the first attribute value is the
        ''' SOAPAction header. CompressionSoapExtensionAttribute is attached to this method too, so
        ''' it applies to every path that invokes the operation by this name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalers", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWholesalers(ByVal type As Integer) As String
            ' Blocks until the response arrives or an exception is thrown. A SOAP fault surfaces
            ' here as an exception rather than as a return value.
            Dim results() As Object = Me.Invoke("GetWholesalers", New Object() {type})
            ' Invoke returns the return value first, followed by any out parameters. This
            ' operation has none, so only element zero matters. A Nothing value becomes a Nothing
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern. The callback fires on a worker thread, and
        ''' EndGetWholesalers must be called with the returned IAsyncResult to collect the result or
        ''' the exception.
        ''' </summary>
        Public Function BeginGetWholesalers(ByVal type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWholesalers", New Object() {type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure from it, so
        ''' exceptions from the Begin call appear here.
        ''' </summary>
        Public Function EndGetWholesalers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completed event cannot
        ''' tell this call apart from others started the same way.
        ''' </summary>
        Public Overloads Sub GetWholesalersAsync(ByVal type As Integer)
            Me.GetWholesalersAsync(type, Nothing)
        End Sub
        
        ''' <summary>
        ''' The type integer is the only argument. Its meaning is decided by the service, not by
        ''' this proxy.
        ''' </summary>
        Public Overloads Sub GetWholesalersAsync(ByVal type As Integer, ByVal userState As Object)
            If (Me.GetWholesalersOperationCompleted Is Nothing) Then
                Me.GetWholesalersOperationCompleted = AddressOf Me.OnGetWholesalersOperationCompleted
            End If
            Me.InvokeAsync("GetWholesalers", New Object() {type}, Me.GetWholesalersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion handlers: it is raised only when a GetWholesalersCompleted
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetWholesalersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWholesalersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWholesalersCompleted(Me, New GetWholesalersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet instead of a string. The serializer rebuilds it from the schema and
        ''' diffgram carried in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalerTypesForWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWholesalerTypesForWholesaler(ByVal wholesalerID As Integer) As System.Data.DataSet
            ' wholesalerID is boxed into the argument array. Its position (index zero) is what
            ' maps it to the single parameter of the wrapped request.
            Dim results() As Object = Me.Invoke("GetWholesalerTypesForWholesaler", New Object() {wholesalerID})
            ' If the service returns an empty result, the cast yields Nothing rather than an empty
            ' DataSet, so callers should check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The asyncState object is handed back through IAsyncResult.AsyncState, which gives the
        ''' callback a way to carry context to its EndGetWholesalerTypesForWholesaler call.
        ''' </summary>
        Public Function BeginGetWholesalerTypesForWholesaler(ByVal wholesalerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWholesalerTypesForWholesaler", New Object() {wholesalerID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must be the one from BeginGetWholesalerTypesForWholesaler on this same
        ''' proxy instance, because EndInvoke reads the operation data stored in it.
        ''' </summary>
        Public Function EndGetWholesalerTypesForWholesaler(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetWholesalerTypesForWholesalerAsync(ByVal wholesalerID As Integer)
            Me.GetWholesalerTypesForWholesalerAsync(wholesalerID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the cached delegate field with every later call of this operation. Only the
        ''' userState differs between calls.
        ''' </summary>
        Public Overloads Sub GetWholesalerTypesForWholesalerAsync(ByVal wholesalerID As Integer, ByVal userState As Object)
            If (Me.GetWholesalerTypesForWholesalerOperationCompleted Is Nothing) Then
                Me.GetWholesalerTypesForWholesalerOperationCompleted = AddressOf Me.OnGetWholesalerTypesForWholesalerOperationCompleted
            End If
            Me.InvokeAsync("GetWholesalerTypesForWholesaler", New Object() {wholesalerID}, Me.GetWholesalerTypesForWholesalerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in GetWholesalerTypesForWholesalerCompletedEventArgs, whose typed
        ''' result is read from the same Results array as the synchronous path.
        ''' </summary>
        Private Sub OnGetWholesalerTypesForWholesalerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWholesalerTypesForWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWholesalerTypesForWholesalerCompleted(Me, New GetWholesalerTypesForWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the wrapped request element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalerTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWholesalerTypes() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array (upper bound -1). An empty array rather
            ' than Nothing is passed for an operation with no arguments.
            Dim results() As Object = Me.Invoke("GetWholesalerTypes", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetWholesalerTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call, so the request sent is
            ' identical.
            Return Me.BeginInvoke("GetWholesalerTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A Nothing result casts to a Nothing DataSet, just as in the blocking version.
        ''' </summary>
        Public Function EndGetWholesalerTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetWholesalerTypesAsync()
            Me.GetWholesalerTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern as the other event-based methods, using the
        ''' GetWholesalerTypesOperationCompleted field.
        ''' </summary>
        Public Overloads Sub GetWholesalerTypesAsync(ByVal userState As Object)
            If (Me.GetWholesalerTypesOperationCompleted Is Nothing) Then
                Me.GetWholesalerTypesOperationCompleted = AddressOf Me.OnGetWholesalerTypesOperationCompleted
            End If
            Me.InvokeAsync("GetWholesalerTypes", New Object(-1) {}, Me.GetWholesalerTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetWholesalerTypesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetWholesalerTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWholesalerTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWholesalerTypesCompleted(Me, New GetWholesalerTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two integer parameters. Their order in the argument array, wholesalerType first, must
        ''' follow the order of the parameters in the method's signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForWholesalerByType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorsForWholesalerByType(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer) As System.Data.DataSet
            ' Swapping the two values in this array would send each number under the other element
            ' name, and since both are integers no error would result. For example, type 2 with ID
            ' 15 must be packed as {2, 15}.
            Dim results() As Object = Me.Invoke("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same argument order as the blocking call, so the Begin/End pair sends an identical
        ''' request.
        ''' </summary>
        Public Function BeginGetVendorsForWholesalerByType(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the blocking version, this returns Nothing when the response carries no DataSet.
        ''' </summary>
        Public Function EndGetVendorsForWholesalerByType(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes both arguments through unchanged and adds a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetVendorsForWholesalerByTypeAsync(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer)
            Me.GetVendorsForWholesalerByTypeAsync(wholesalerType, wholesalerID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two integers are packed in the same order as in the blocking call before
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetVendorsForWholesalerByTypeAsync(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer, ByVal userState As Object)
            If (Me.GetVendorsForWholesalerByTypeOperationCompleted Is Nothing) Then
                Me.GetVendorsForWholesalerByTypeOperationCompleted = AddressOf Me.OnGetVendorsForWholesalerByTypeOperationCompleted
            End If
            Me.InvokeAsync("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID}, Me.GetVendorsForWholesalerByTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised only when GetVendorsForWholesalerByTypeCompleted has a handler. Without one,
        ''' errors from this call are discarded.
        ''' </summary>
        Private Sub OnGetVendorsForWholesalerByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorsForWholesalerByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorsForWholesalerByTypeCompleted(Me, New GetVendorsForWholesalerByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vendorId is a String here, not an Integer. A Nothing vendorId is still serialized and
        ''' left for the service to handle. The result is also a string whose format is decided by
        ''' the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInfo(ByVal vendorId As String) As String
            ' Blocking call. It sends the vendorId string as the only wrapped parameter.
            Dim results() As Object = Me.Invoke("GetVendorInfo", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. The vendorId value goes through the same one-element argument array.
        ''' </summary>
        Public Function BeginGetVendorInfo(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorInfo", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the Begin call and otherwise returns element zero as a string.
        ''' </summary>
        Public Function EndGetVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetVendorInfoAsync(ByVal vendorId As String)
            Me.GetVendorInfoAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnGetVendorInfoOperationCompleted in its field on the first call, then starts the
        ''' call without blocking.
        ''' </summary>
        Public Overloads Sub GetVendorInfoAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorInfoOperationCompleted Is Nothing) Then
                Me.GetVendorInfoOperationCompleted = AddressOf Me.OnGetVendorInfoOperationCompleted
            End If
            Me.InvokeAsync("GetVendorInfo", New Object() {vendorId}, Me.GetVendorInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data into GetVendorInfoCompletedEventArgs when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetVendorInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInfoCompleted(Me, New GetVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetVendorInfo, but keyed by a followupActivityId string instead of a
        ''' vendor id. The two calls cannot be swapped even though both take and return strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppWizardVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAppWizardVendorInfo(ByVal followupActivityId As String) As String
            ' The single string argument goes at index zero of the wrapped request.
            Dim results() As Object = Me.Invoke("GetAppWizardVendorInfo", New Object() {followupActivityId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. It is paired with EndGetAppWizardVendorInfo.
        ''' </summary>
        Public Function BeginGetAppWizardVendorInfo(ByVal followupActivityId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppWizardVendorInfo", New Object() {followupActivityId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any failure and otherwise returns element zero as a string.
        ''' </summary>
        Public Function EndGetAppWizardVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetAppWizardVendorInfoAsync(ByVal followupActivityId As String)
            Me.GetAppWizardVendorInfoAsync(followupActivityId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate set-up followed by a non-blocking invoke, the same as the other
        ''' event-based methods.
        ''' </summary>
        Public Overloads Sub GetAppWizardVendorInfoAsync(ByVal followupActivityId As String, ByVal userState As Object)
            If (Me.GetAppWizardVendorInfoOperationCompleted Is Nothing) Then
                Me.GetAppWizardVendorInfoOperationCompleted = AddressOf Me.OnGetAppWizardVendorInfoOperationCompleted
            End If
            Me.InvokeAsync("GetAppWizardVendorInfo", New Object() {followupActivityId}, Me.GetAppWizardVendorInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAppWizardVendorInfoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetAppWizardVendorInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAppWizardVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppWizardVendorInfoCompleted(Me, New GetAppWizardVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a vendor id and returns a string. Any list of fiscal years comes back in whatever
        ''' text format the service uses, and the caller must parse it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFiscalYears", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorFiscalYears(ByVal vendorId As String) As String
            ' Blocking call with vendorId as the only argument.
            Dim results() As Object = Me.Invoke("GetVendorFiscalYears", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. It is paired with EndGetVendorFiscalYears.
        ''' </summary>
        Public Function BeginGetVendorFiscalYears(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorFiscalYears", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element zero as a string after EndInvoke rethrows any failure.
        ''' </summary>
        Public Function EndGetVendorFiscalYears(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetVendorFiscalYearsAsync(ByVal vendorId As String)
            Me.GetVendorFiscalYearsAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the GetVendorFiscalYearsOperationCompleted field as its cached completion delegate.
        ''' </summary>
        Public Overloads Sub GetVendorFiscalYearsAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorFiscalYearsOperationCompleted Is Nothing) Then
                Me.GetVendorFiscalYearsOperationCompleted = AddressOf Me.OnGetVendorFiscalYearsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorFiscalYears", New Object() {vendorId}, Me.GetVendorFiscalYearsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorFiscalYearsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetVendorFiscalYearsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorFiscalYearsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorFiscalYearsCompleted(Me, New GetVendorFiscalYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MessageName "GetRedemptionHistory1" is the proxy's internal key for this method.
        ''' RequestElementName and ResponseElementName put the plain GetRedemptionHistory names back
        ''' on the wire. The service therefore sees a GetRedemptionHistory request and returns a
        ''' GetRedemptionHistoryResponse whose result element, named by the return-value attribute,
        ''' is GetRedemptionHistoryResult.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetRedemptionHistory1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionHistory", RequestElementName:="GetRedemptionHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="GetRedemptionHistoryResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRedemptionHistory(ByVal vendorId As String, ByVal fiscalYear As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetRedemptionHistoryResult")> String
            ' The name passed is the MessageName, not the .NET method name, because the proxy
            ' indexes its method metadata by MessageName. Passing "GetRedemptionHistory" here
            ' would not find the attributes above. The arguments are vendorId and then fiscalYear.
            Dim results() As Object = Me.Invoke("GetRedemptionHistory1", New Object() {vendorId, fiscalYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async members carry the 1 suffix so they match the MessageName key used by
        ''' BeginInvoke and EndInvoke.
        ''' </summary>
        Public Function BeginGetRedemptionHistory1(ByVal vendorId As String, ByVal fiscalYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRedemptionHistory1", New Object() {vendorId, fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element zero as a string, read from the GetRedemptionHistoryResult element.
        ''' </summary>
        Public Function EndGetRedemptionHistory1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both arguments with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistory1Async(ByVal vendorId As String, ByVal fiscalYear As Integer)
            Me.GetRedemptionHistory1Async(vendorId, fiscalYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based path also invokes by "GetRedemptionHistory1", so the same element-name
        ''' mapping applies to it.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistory1Async(ByVal vendorId As String, ByVal fiscalYear As Integer, ByVal userState As Object)
            If (Me.GetRedemptionHistory1OperationCompleted Is Nothing) Then
                Me.GetRedemptionHistory1OperationCompleted = AddressOf Me.OnGetRedemptionHistory1OperationCompleted
            End If
            ' For example, vendorId "A1" with fiscalYear 2 is packed as {"A1", 2}. The string and
            ' the integer must stay in this order.
            Me.InvokeAsync("GetRedemptionHistory1", New Object() {vendorId, fiscalYear}, Me.GetRedemptionHistory1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRedemptionHistory1Completed, the event named after the MessageName, only when
        ''' a handler is attached.
        ''' </summary>
        Private Sub OnGetRedemptionHistory1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionHistory1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRedemptionHistory1Completed(Me, New GetRedemptionHistory1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string holding the vendor data to save and returns the service's string reply.
        ''' Any validation or parsing of that text happens on the service side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorInfo(ByVal vendorInfo As String) As String
            ' Blocking call. Each call sends a new request, so repeating it after a timeout may
            ' apply the save twice.
            Dim results() As Object = Me.Invoke("SaveVendorInfo", New Object() {vendorInfo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. It is paired with EndSaveVendorInfo.
        ''' </summary>
        Public Function BeginSaveVendorInfo(ByVal vendorInfo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorInfo", New Object() {vendorInfo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the save and otherwise returns the reply string.
        ''' </summary>
        Public Function EndSaveVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SaveVendorInfoAsync(ByVal vendorInfo As String)
            Me.SaveVendorInfoAsync(vendorInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnSaveVendorInfoOperationCompleted on the first call, then invokes without
        ''' blocking.
        ''' </summary>
        Public Overloads Sub SaveVendorInfoAsync(ByVal vendorInfo As String, ByVal userState As Object)
            If (Me.SaveVendorInfoOperationCompleted Is Nothing) Then
                Me.SaveVendorInfoOperationCompleted = AddressOf Me.OnSaveVendorInfoOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorInfo", New Object() {vendorInfo}, Me.SaveVendorInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveVendorInfoCompleted only when a handler is attached. Without one, a failed
        ''' save goes unreported.
        ''' </summary>
        Private Sub OnSaveVendorInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorInfoCompleted(Me, New SaveVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a vendor id and returns a string listing, in the service's own format, the other
        ''' WIC programs that vendor serves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherWicProgramsServed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOtherWicProgramsServed(ByVal vendorId As String) As String
            ' Blocking call with vendorId as the only argument.
            Dim results() As Object = Me.Invoke("GetOtherWicProgramsServed", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. It is paired with EndGetOtherWicProgramsServed.
        ''' </summary>
        Public Function BeginGetOtherWicProgramsServed(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherWicProgramsServed", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element zero as a string after EndInvoke rethrows any failure.
        ''' </summary>
        Public Function EndGetOtherWicProgramsServed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetOtherWicProgramsServedAsync(ByVal vendorId As String)
            Me.GetOtherWicProgramsServedAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the GetOtherWicProgramsServedOperationCompleted field as its cached completion
        ''' delegate.
        ''' </summary>
        Public Overloads Sub GetOtherWicProgramsServedAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetOtherWicProgramsServedOperationCompleted Is Nothing) Then
                Me.GetOtherWicProgramsServedOperationCompleted = AddressOf Me.OnGetOtherWicProgramsServedOperationCompleted
            End If
            Me.InvokeAsync("GetOtherWicProgramsServed", New Object() {vendorId}, Me.GetOtherWicProgramsServedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOtherWicProgramsServedCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetOtherWicProgramsServedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherWicProgramsServedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherWicProgramsServedCompleted(Me, New GetOtherWicProgramsServedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name VendorEvent is upper camel case. Under wrapped literal binding it
        ''' becomes the element name in the request, so its casing must match what the service
        ''' expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEvent(ByVal VendorEvent As String) As String
            ' Blocking call that sends the event text and returns the service's reply string.
            Dim results() As Object = Me.Invoke("SaveEvent", New Object() {VendorEvent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half. It is paired with EndSaveEvent.
        ''' </summary>
        Public Function BeginSaveEvent(ByVal VendorEvent As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEvent", New Object() {VendorEvent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call and otherwise returns element zero as a string.
        ''' </summary>
        Public Function EndSaveEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with a Nothing userState, so results from separate
        ''' calls made this way cannot be told apart in the completed event.
        ''' </summary>
        Public Overloads Sub SaveEventAsync(ByVal VendorEvent As String)
            Me.SaveEventAsync(VendorEvent, Nothing)
        End Sub
        
    End Class

    
End Namespace
