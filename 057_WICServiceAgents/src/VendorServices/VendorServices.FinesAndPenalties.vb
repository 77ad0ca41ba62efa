' Client-side proxy operations that send fine, penalty, violation, claim and sales requests to a
' SOAP web service over HTTP, built on the SoapHttpClientProtocol base class. Each remote
' operation comes in four forms: a blocking call through Invoke, a Begin/End pair on the
' IAsyncResult pattern, and two event-based overloads that go through InvokeAsync. On first use,
' the event-based path stores a SendOrPostCallback in a per-operation field, and that callback
' later turns the framework's InvokeCompletedEventArgs into an operation-specific Completed event.
' The string passed to Invoke, BeginInvoke and InvokeAsync must match the method that carries the
' SoapDocumentMethodAttribute, and the argument array must follow that method's parameter order.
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
        ''' Runs as the SendOrPostCallback handed to InvokeAsync; arg is the
        ''' InvokeCompletedEventArgs that the protocol builds once the response, fault or
        ''' cancellation is known.
        ''' </summary>
        Private Sub OnGetViolationsAssociatedMonitoringEventsOperationCompleted(ByVal arg As Object)
            ' GetViolationsAssociatedMonitoringEventsCompletedEvent is the hidden delegate field
            ' that Visual Basic creates for the event, and it stays Nothing while no handler is
            ' attached. Testing it first skips the cast and the argument allocation when nobody is
            ' listening.
            If (Not (Me.GetViolationsAssociatedMonitoringEventsCompletedEvent) Is Nothing) Then
                ' The cast relies on this method being reached only as an InvokeAsync callback,
                ' which always passes an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so handlers
                ' should check Error and Cancelled before they trust the result.
                RaiseEvent GetViolationsAssociatedMonitoringEventsCompleted(Me, New GetViolationsAssociatedMonitoringEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringEventsWithViolation"& _ 
            "s", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetMonitoringEventsWithViolations(ByVal VendorID As String, ByVal ParentID As Integer, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
            ' Invoke blocks until the reply arrives. It takes the SOAP action and namespaces from
            ' the attribute on the method named by the first argument and serializes the array by
            ' position, so the four values must stay in declaration order. A SOAP fault surfaces
            ' here as a SoapException.
            Dim results() As Object = Me.Invoke("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd})
            ' Element 0 of the results array is the return value. CType turns a missing or nil
            ' DataSet into Nothing rather than throwing, so callers must test for Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitoringEventsWithViolations(ByVal VendorID As String, ByVal ParentID As Integer, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking the caller; callback is called when the
            ' request finishes, and asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitoringEventsWithViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the request is still running and rethrows any transport or SOAP
            ' error raised while it ran. It must be given the IAsyncResult returned by the
            ' matching Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unwrapping as the blocking form: the DataSet is the first result, and a nil
            ' reply yields Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsWithViolationsAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal ContractStart As Date, ByVal ContractEnd As Date)
            ' Delegates with Nothing as user state, so the Completed handler sees Nothing in
            ' UserState and cannot tell concurrent calls apart by it.
            Me.GetMonitoringEventsWithViolationsAsync(VendorID, ParentID, ContractStart, ContractEnd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsWithViolationsAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
            ' The callback delegate is created lazily on the first call and then reused, so every
            ' later call shares one SendOrPostCallback instance.
            If (Me.GetMonitoringEventsWithViolationsOperationCompleted Is Nothing) Then
                Me.GetMonitoringEventsWithViolationsOperationCompleted = AddressOf Me.OnGetMonitoringEventsWithViolationsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so when called from a UI
            ' thread the Completed event is raised back on that thread. A non-Nothing userState
            ' must differ from that of every call still outstanding on this instance.
            Me.InvokeAsync("GetMonitoringEventsWithViolations", New Object() {VendorID, ParentID, ContractStart, ContractEnd}, Me.GetMonitoringEventsWithViolationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion side of GetMonitoringEventsWithViolationsAsync, reached only through the
        ''' stored callback field.
        ''' </summary>
        Private Sub OnGetMonitoringEventsWithViolationsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the finished result is silently dropped, including any error it
            ' carries.
            If (Not (Me.GetMonitoringEventsWithViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is passed on, and unwrapping the DataSet is left to the
                ' event-args type.
                RaiseEvent GetMonitoringEventsWithViolationsCompleted(Me, New GetMonitoringEventsWithViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationSummaryByClass", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetViolationSummaryByClass(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
            ' VendorID, ContractStart and ContractEnd are serialized by position into the wrapper
            ' element. Reordering this array without reordering the parameters would send values
            ' under the wrong element names or fail serialization.
            Dim results() As Object = Me.Invoke("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd})
            ' A nil or empty reply gives Nothing here, not an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationSummaryByClass(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once. The IAsyncResult returned here is the only
            ' handle EndGetViolationSummaryByClass accepts.
            Return Me.BeginInvoke("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationSummaryByClass(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Any fault raised during the background request is thrown from this call, not from
            ' the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same first-element unwrapping as the blocking call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationSummaryByClassAsync(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date)
            ' Shorthand for the user-state overload with Nothing as the state.
            Me.GetViolationSummaryByClassAsync(VendorID, ContractStart, ContractEnd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationSummaryByClassAsync(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
            ' Lazily creates and caches the callback, so it is allocated once per proxy instance.
            If (Me.GetViolationSummaryByClassOperationCompleted Is Nothing) Then
                Me.GetViolationSummaryByClassOperationCompleted = AddressOf Me.OnGetViolationSummaryByClassOperationCompleted
            End If
            ' The three arguments go in the same order as in the blocking call. The userState
            ' object is handed back in the Completed event.
            Me.InvokeAsync("GetViolationSummaryByClass", New Object() {VendorID, ContractStart, ContractEnd}, Me.GetViolationSummaryByClassOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the protocol's completion arguments into GetViolationSummaryByClassCompleted for
        ''' any attached handlers.
        ''' </summary>
        Private Sub OnGetViolationSummaryByClassOperationCompleted(ByVal arg As Object)
            ' No handler means no cast, no allocation and no notification.
            If (Not (Me.GetViolationSummaryByClassCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the results, so a failed call still raises the
                ' event instead of throwing.
                RaiseEvent GetViolationSummaryByClassCompleted(Me, New GetViolationSummaryByClassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddVendorFineAssociatedViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function AddVendorFineAssociatedViolations(ByVal VendorID As String) As System.Data.DataSet
            ' Despite the Add prefix, the request carries only VendorID, and the reply is read as
            ' a DataSet in the same way as the query operations.
            Dim results() As Object = Me.Invoke("AddVendorFineAssociatedViolations", New Object() {VendorID})
            ' Nothing is returned when the reply element is nil.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginAddVendorFineAssociatedViolations(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only one argument is packed, so the array is {VendorID}.
            Return Me.BeginInvoke("AddVendorFineAssociatedViolations", New Object() {VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddVendorFineAssociatedViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks if needed and then rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the blocking form, so both paths give callers the same type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddVendorFineAssociatedViolationsAsync(ByVal VendorID As String)
            ' Forwards with Nothing as userState.
            Me.AddVendorFineAssociatedViolationsAsync(VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddVendorFineAssociatedViolationsAsync(ByVal VendorID As String, ByVal userState As Object)
            ' The delegate field is filled once and kept for the life of this proxy.
            If (Me.AddVendorFineAssociatedViolationsOperationCompleted Is Nothing) Then
                Me.AddVendorFineAssociatedViolationsOperationCompleted = AddressOf Me.OnAddVendorFineAssociatedViolationsOperationCompleted
            End If
            ' With the one-argument overload, every outstanding call has Nothing as its state.
            Me.InvokeAsync("AddVendorFineAssociatedViolations", New Object() {VendorID}, Me.AddVendorFineAssociatedViolationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for AddVendorFineAssociatedViolationsAsync.
        ''' </summary>
        Private Sub OnAddVendorFineAssociatedViolationsOperationCompleted(ByVal arg As Object)
            ' The event's hidden delegate field is Nothing until a handler is added with
            ' AddHandler or Handles.
            If (Not (Me.AddVendorFineAssociatedViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are copied from the framework arguments in a fixed order:
                ' results, error, cancelled flag, then user state.
                RaiseEvent AddVendorFineAssociatedViolationsCompleted(Me, New AddVendorFineAssociatedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByFineID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetViolationsByFineID(ByVal FineID As Integer) As System.Data.DataSet
            ' FineID is boxed into the argument array as an Integer; for FineID 42 the array is
            ' {42}, sent as the single child of the wrapper element.
            Dim results() As Object = Me.Invoke("GetViolationsByFineID", New Object() {FineID})
            ' A missing DataSet comes back as Nothing instead of raising an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationsByFineID(ByVal FineID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are passed straight through to BeginInvoke.
            Return Me.BeginInvoke("GetViolationsByFineID", New Object() {FineID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationsByFineID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must be called exactly once for the matching Begin result to collect the outcome or
            ' its exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The unwrapping is identical to the blocking call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationsByFineIDAsync(ByVal FineID As Integer)
            ' Passes Nothing as the user state.
            Me.GetViolationsByFineIDAsync(FineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationsByFineIDAsync(ByVal FineID As Integer, ByVal userState As Object)
            ' Created only on the first call, so the same delegate serves every later call.
            If (Me.GetViolationsByFineIDOperationCompleted Is Nothing) Then
                Me.GetViolationsByFineIDOperationCompleted = AddressOf Me.OnGetViolationsByFineIDOperationCompleted
            End If
            ' Returns before the request is sent, and the outcome arrives only through
            ' GetViolationsByFineIDCompleted.
            Me.InvokeAsync("GetViolationsByFineID", New Object() {FineID}, Me.GetViolationsByFineIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges InvokeAsync completion to the public event.
        ''' </summary>
        Private Sub OnGetViolationsByFineIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationsByFineIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed on as is, and the DataSet inside it is not unwrapped
                ' here.
                RaiseEvent GetViolationsByFineIDCompleted(Me, New GetViolationsByFineIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFineByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorFineByID(ByVal FineID As Integer) As String
            ' Unlike the query operations, the reply is read as a String, and any structure inside
            ' that text is left to the caller.
            Dim results() As Object = Me.Invoke("GetVendorFineByID", New Object() {FineID})
            ' A nil reply gives Nothing, while an empty element gives an empty string, so the two
            ' cases stay distinct for callers.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorFineByID(ByVal FineID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request content is the same as in the blocking call: {FineID}.
            Return Me.BeginInvoke("GetVendorFineByID", New Object() {FineID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorFineByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any exception raised while the request ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorFineByIDAsync(ByVal FineID As Integer)
            ' Forwards with no user state.
            Me.GetVendorFineByIDAsync(FineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorFineByIDAsync(ByVal FineID As Integer, ByVal userState As Object)
            ' The callback is assigned once and then reused by every later call.
            If (Me.GetVendorFineByIDOperationCompleted Is Nothing) Then
                Me.GetVendorFineByIDOperationCompleted = AddressOf Me.OnGetVendorFineByIDOperationCompleted
            End If
            ' Completion is reported only through GetVendorFineByIDCompleted.
            Me.InvokeAsync("GetVendorFineByID", New Object() {FineID}, Me.GetVendorFineByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorFineByIDCompleted only when handlers are attached.
        ''' </summary>
        Private Sub OnGetVendorFineByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorFineByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied together with Results so handlers can tell
                ' success from failure.
                RaiseEvent GetVendorFineByIDCompleted(Me, New GetVendorFineByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveVendorFine(ByVal Startdate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String) As Object
            ' FineXml and FineViolItemsXml travel as string values, so the serializer escapes any
            ' markup inside them and they arrive as text, not as nested elements.
            Dim results() As Object = Me.Invoke("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml})
            ' No cast is applied: whatever object the serializer built for the untyped Object
            ' return is handed back, so callers must test its runtime type.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorFine(ByVal Startdate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five arguments must stay in declaration order: Startdate, ParentId, IsEvent,
            ' FineXml, FineViolItemsXml.
            Return Me.BeginInvoke("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorFine(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the untyped first result, matching the blocking SaveVendorFine.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorFineAsync(ByVal Startdate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String)
            ' Forwards with Nothing as the user state.
            Me.SaveVendorFineAsync(Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorFineAsync(ByVal Startdate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal FineXml As String, ByVal FineViolItemsXml As String, ByVal userState As Object)
            ' The callback is cached after the first use.
            If (Me.SaveVendorFineOperationCompleted Is Nothing) Then
                Me.SaveVendorFineOperationCompleted = AddressOf Me.OnSaveVendorFineOperationCompleted
            End If
            ' The same five-value array as the blocking call, plus the cached callback and the
            ' caller's state.
            Me.InvokeAsync("SaveVendorFine", New Object() {Startdate, ParentId, IsEvent, FineXml, FineViolItemsXml}, Me.SaveVendorFineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveVendorFineAsync.
        ''' </summary>
        Private Sub OnSaveVendorFineOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorFineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped result stays inside the results array passed to the event-args type.
                RaiseEvent SaveVendorFineCompleted(Me, New SaveVendorFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAverageSales", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorAverageSales(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Integer) As System.Data.DataSet
            ' Months goes as a plain Integer with no range check on this side. For example,
            ' VendorID "A1", ToDate and 6 are sent as {"A1", ToDate, 6}.
            Dim results() As Object = Me.Invoke("GetVendorAverageSales", New Object() {VendorID, ToDate, Months})
            ' An absent DataSet becomes Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorAverageSales(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires when the request finishes, and EndGetVendorAverageSales then
            ' collects the result.
            Return Me.BeginInvoke("GetVendorAverageSales", New Object() {VendorID, ToDate, Months}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorAverageSales(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same DataSet unwrapping as the blocking form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorAverageSalesAsync(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Integer)
            ' Shorthand for the state-taking overload with Nothing as the state.
            Me.GetVendorAverageSalesAsync(VendorID, ToDate, Months, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorAverageSalesAsync(ByVal VendorID As String, ByVal ToDate As Date, ByVal Months As Integer, ByVal userState As Object)
            ' Lazily builds the shared completion delegate.
            If (Me.GetVendorAverageSalesOperationCompleted Is Nothing) Then
                Me.GetVendorAverageSalesOperationCompleted = AddressOf Me.OnGetVendorAverageSalesOperationCompleted
            End If
            ' Argument order matches the blocking call: VendorID, ToDate, Months.
            Me.InvokeAsync("GetVendorAverageSales", New Object() {VendorID, ToDate, Months}, Me.GetVendorAverageSalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion into GetVendorAverageSalesCompleted.
        ''' </summary>
        Private Sub OnGetVendorAverageSalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorAverageSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fault and cancellation details ride along with the results.
                RaiseEvent GetVendorAverageSalesCompleted(Me, New GetVendorAverageSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCivilMoneyPenaltyByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetCivilMoneyPenaltyByID(ByVal CMPID As Integer) As String
            ' The single Integer CMPID is boxed into a one-element array.
            Dim results() As Object = Me.Invoke("GetCivilMoneyPenaltyByID", New Object() {CMPID})
            ' The reply is converted to String, so a nil reply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCivilMoneyPenaltyByID(ByVal CMPID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once, and the handle must later go to EndGetCivilMoneyPenaltyByID.
            Return Me.BeginInvoke("GetCivilMoneyPenaltyByID", New Object() {CMPID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCivilMoneyPenaltyByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the request is rethrown before this conversion runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCivilMoneyPenaltyByIDAsync(ByVal CMPID As Integer)
            ' Passes Nothing as the user state.
            Me.GetCivilMoneyPenaltyByIDAsync(CMPID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCivilMoneyPenaltyByIDAsync(ByVal CMPID As Integer, ByVal userState As Object)
            ' The delegate is cached, so repeated calls reuse it.
            If (Me.GetCivilMoneyPenaltyByIDOperationCompleted Is Nothing) Then
                Me.GetCivilMoneyPenaltyByIDOperationCompleted = AddressOf Me.OnGetCivilMoneyPenaltyByIDOperationCompleted
            End If
            ' The result is delivered only through GetCivilMoneyPenaltyByIDCompleted.
            Me.InvokeAsync("GetCivilMoneyPenaltyByID", New Object() {CMPID}, Me.GetCivilMoneyPenaltyByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetCivilMoneyPenaltyByIDAsync.
        ''' </summary>
        Private Sub OnGetCivilMoneyPenaltyByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCivilMoneyPenaltyByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four framework values are forwarded unchanged.
                RaiseEvent GetCivilMoneyPenaltyByIDCompleted(Me, New GetCivilMoneyPenaltyByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCivilMoneyPenalty", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveCivilMoneyPenalty(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String) As String
            ' Unlike SaveVendorFine, this save returns its reply as a String, and CMPXml is sent
            ' escaped as text.
            Dim results() As Object = Me.Invoke("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml})
            ' Nothing is returned when the service sends a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCivilMoneyPenalty(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order: StartDate, ParentId, IsEvent, CMPXml.
            Return Me.BeginInvoke("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCivilMoneyPenalty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same String conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCivilMoneyPenaltyAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String)
            ' Forwards with Nothing as the user state.
            Me.SaveCivilMoneyPenaltyAsync(StartDate, ParentId, IsEvent, CMPXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCivilMoneyPenaltyAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String, ByVal userState As Object)
            ' The completion delegate is created once and reused.
            If (Me.SaveCivilMoneyPenaltyOperationCompleted Is Nothing) Then
                Me.SaveCivilMoneyPenaltyOperationCompleted = AddressOf Me.OnSaveCivilMoneyPenaltyOperationCompleted
            End If
            ' A non-Nothing userState must be unique among this instance's outstanding calls.
            Me.InvokeAsync("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml}, Me.SaveCivilMoneyPenaltyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveCivilMoneyPenaltyCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSaveCivilMoneyPenaltyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCivilMoneyPenaltyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler together with the results.
                RaiseEvent SaveCivilMoneyPenaltyCompleted(Me, New SaveCivilMoneyPenaltyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveClaim", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String) As Object
            ' Description and Claim are sent as string values after Startdate. The reply is
            ' untyped, like SaveVendorFine's.
            Dim results() As Object = Me.Invoke("SaveClaim", New Object() {Startdate, Description, Claim})
            ' Callers receive the raw deserialized object and must check its type.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with the IAsyncResult that EndSaveClaim expects.
            Return Me.BeginInvoke("SaveClaim", New Object() {Startdate, Description, Claim}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveClaim(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the request is done and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String)
            ' Shorthand for the state-taking overload with Nothing as the state.
            Me.SaveClaimAsync(Startdate, Description, Claim, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal userState As Object)
            ' On the first call the cached callback is pointed at OnSaveClaimOperationCompleted.
            If (Me.SaveClaimOperationCompleted Is Nothing) Then
                Me.SaveClaimOperationCompleted = AddressOf Me.OnSaveClaimOperationCompleted
            End If
            ' The outcome is reported through that callback once the service replies, fails or the
            ' call is cancelled.
            Me.InvokeAsync("SaveClaim", New Object() {Startdate, Description, Claim}, Me.SaveClaimOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
