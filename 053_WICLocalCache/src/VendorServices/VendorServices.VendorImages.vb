' Client proxy that calls SOAP operations on a remote vendor service over HTTP and hands back each
' reply, mostly as a string. Each operation can be called in up to three ways: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, or an Async overload through
' InvokeAsync that reports back by raising a Completed event. For the event style, a cached
' OperationCompleted delegate field per operation routes the finished call to a private handler,
' which wraps the outcome in that operation's event args type. Option Strict Off lets the file
' rely on implicit narrowing and late binding, though the result conversions here are written out
' with CType.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndGetVendorNoOnsiteVisits(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call if it has not finished and rethrows any error it hit,
            ' so exceptions from a Begin call show up here and not in BeginInvoke. The
            ' IAsyncResult must come from a Begin call made on this same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 of the results array holds the operation's return value. If the reply carries
            ' no value, the result is Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorNoOnsiteVisitsAsync()
            ' Forwards with Nothing as userState. Because the completion event returns userState
            ' unchanged, callers that start several of these calls at once and need to tell the
            ' replies apart should use the other overload with a distinct object.
            Me.GetVendorNoOnsiteVisitsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorNoOnsiteVisitsAsync(ByVal userState As Object)
            ' The completion delegate is built on the first Async call and kept in the field, so
            ' later calls reuse one delegate instead of allocating a new one each time.
            If (Me.GetVendorNoOnsiteVisitsOperationCompleted Is Nothing) Then
                Me.GetVendorNoOnsiteVisitsOperationCompleted = AddressOf Me.OnGetVendorNoOnsiteVisitsOperationCompleted
            End If
            ' New Object(-1) {} has an upper bound of -1, which gives a zero-length array and
            ' matches an operation with no parameters. InvokeAsync returns at once; the result
            ' comes only through the completion handler and the event.
            Me.InvokeAsync("GetVendorNoOnsiteVisits", New Object(-1) {}, Me.GetVendorNoOnsiteVisitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Run by the base protocol class when an InvokeAsync call for this operation ends. The arg
        ''' it receives is an InvokeCompletedEventArgs carrying the outcome.
        ''' </summary>
        Private Sub OnGetVendorNoOnsiteVisitsOperationCompleted(ByVal arg As Object)
            ' GetVendorNoOnsiteVisitsCompletedEvent is the backing field Visual Basic creates for
            ' the event. It is Nothing while no handler is attached, and then the outcome is
            ' dropped without building an args object.
            If (Not (Me.GetVendorNoOnsiteVisitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four parts of the outcome are copied across unchanged. When the call failed,
                ' Error holds the exception and Cancelled tells whether it was cancelled; nothing
                ' is thrown here, so subscribers must check Error before they use the result.
                RaiseEvent GetVendorNoOnsiteVisitsCompleted(Me, New GetVendorNoOnsiteVisitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFIDetail", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorFIDetail(ByVal invokedFrom As InvokedFromTypeEnum, ByVal VendorId As String, ByVal selectedMonth As String, ByVal selectedYear As String, ByVal FIDetail As Boolean) As String
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' stay equal to the method's own name. The array must list the arguments in the same
            ' order as the declared parameters. Under the Wrapped, Literal style each parameter
            ' becomes a child element named after it inside a GetVendorFIDetail element in the
            ' request namespace, so renaming a parameter such as VendorId changes the XML the
            ' server receives. Month and year go out as strings with no checking on this side.
            Dim results() As Object = Me.Invoke("GetVendorFIDetail", New Object() {invokedFrom, VendorId, selectedMonth, selectedYear, FIDetail})
            ' The call blocks until the reply arrives. A SOAP fault or transport failure is raised
            ' as an exception from Invoke before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorFIDetail(ByVal invokedFrom As InvokedFromTypeEnum, ByVal VendorId As String, ByVal selectedMonth As String, ByVal selectedYear As String, ByVal FIDetail As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns as soon as the request is started. The caller must later pass the returned
            ' IAsyncResult to EndGetVendorFIDetail to get the string and to see any failure, and
            ' callback, if given, runs when the call completes.
            Return Me.BeginInvoke("GetVendorFIDetail", New Object() {invokedFrom, VendorId, selectedMonth, selectedYear, FIDetail}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorFIDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with BeginGetVendorFIDetail. An IAsyncResult from a different operation
            ' would be decoded against the wrong reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorFIDetailAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal VendorId As String, ByVal selectedMonth As String, ByVal selectedYear As String, ByVal FIDetail As Boolean)
            ' Same as the full overload, but with no userState, so the completion event reports
            ' Nothing for it.
            Me.GetVendorFIDetailAsync(invokedFrom, VendorId, selectedMonth, selectedYear, FIDetail, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorFIDetailAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal VendorId As String, ByVal selectedMonth As String, ByVal selectedYear As String, ByVal FIDetail As Boolean, ByVal userState As Object)
            ' Created lazily, as in the other Async methods. The field must point at
            ' OnGetVendorFIDetailOperationCompleted, or the GetVendorFIDetailCompleted event never
            ' fires.
            If (Me.GetVendorFIDetailOperationCompleted Is Nothing) Then
                Me.GetVendorFIDetailOperationCompleted = AddressOf Me.OnGetVendorFIDetailOperationCompleted
            End If
            ' The argument array matches the one built by GetVendorFIDetail, so the event-based
            ' path sends the same request as the blocking call.
            Me.InvokeAsync("GetVendorFIDetail", New Object() {invokedFrom, VendorId, selectedMonth, selectedYear, FIDetail}, Me.GetVendorFIDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorFIDetailOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the finished call is ignored, including any error it
            ' carried.
            If (Not (Me.GetVendorFIDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast relies on the base class always passing an InvokeCompletedEventArgs to
                ' this callback.
                RaiseEvent GetVendorFIDetailCompleted(Me, New GetVendorFIDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorPendingPriceList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorPendingPriceList(ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' Date is a value type, so both bounds are always sent; an unset Date goes out as its
            ' minimum value. No check is made here that StartDate comes before EndDate, so a
            ' reversed range reaches the server as given.
            Dim results() As Object = Me.Invoke("GetVendorPendingPriceList", New Object() {StartDate, EndDate})
            ' The list comes back as one string; any parsing of it is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorPendingPriceList(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element argument array as the blocking call, in StartDate, EndDate order,
            ' which must follow the parameter order.
            Return Me.BeginInvoke("GetVendorPendingPriceList", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorPendingPriceList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives the same string the blocking call would, or rethrows the error from the
            ' background call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorPendingPriceListAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            ' Passes Nothing as userState to the full overload.
            Me.GetVendorPendingPriceListAsync(StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorPendingPriceListAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Assigned once per instance and reused for every later GetVendorPendingPriceListAsync
            ' call.
            If (Me.GetVendorPendingPriceListOperationCompleted Is Nothing) Then
                Me.GetVendorPendingPriceListOperationCompleted = AddressOf Me.OnGetVendorPendingPriceListOperationCompleted
            End If
            ' Starts the call and returns; the outcome comes back only through
            ' GetVendorPendingPriceListCompleted.
            Me.InvokeAsync("GetVendorPendingPriceList", New Object() {StartDate, EndDate}, Me.GetVendorPendingPriceListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorPendingPriceListOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when nothing has subscribed to
            ' GetVendorPendingPriceListCompleted.
            If (Not (Me.GetVendorPendingPriceListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged from the base class.
                RaiseEvent GetVendorPendingPriceListCompleted(Me, New GetVendorPendingPriceListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDataSet", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetDataSet(ByVal SQLText As String) As Object
            ' The single string is sent as given in one element named SQLText. The return type is
            ' Object, so the runtime type of the value depends on how the reply deserializes, and
            ' callers must test or cast it themselves.
            Dim results() As Object = Me.Invoke("GetDataSet", New Object() {SQLText})
            ' The CType to Object only changes the declared type, not the value; results(0) is
            ' returned as it is.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDataSet(ByVal SQLText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array must stay in step with the single SQLText parameter.
            Return Me.BeginInvoke("GetDataSet", New Object() {SQLText}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDataSet(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with GetDataSet, the value comes back untyped, and EndInvoke rethrows any failure
            ' from the call.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDataSetAsync(ByVal SQLText As String)
            ' No userState, so a GetDataSetCompleted subscriber sees Nothing for UserState.
            Me.GetDataSetAsync(SQLText, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDataSetAsync(ByVal SQLText As String, ByVal userState As Object)
            ' The delegate is cached, so repeat calls do not allocate a new one.
            If (Me.GetDataSetOperationCompleted Is Nothing) Then
                Me.GetDataSetOperationCompleted = AddressOf Me.OnGetDataSetOperationCompleted
            End If
            ' The request carries the same SQLText element as the blocking call; the reply arrives
            ' through OnGetDataSetOperationCompleted.
            Me.InvokeAsync("GetDataSet", New Object() {SQLText}, Me.GetDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataSetOperationCompleted(ByVal arg As Object)
            ' Without subscribers the outcome is discarded here.
            If (Not (Me.GetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed to the args object as is, so any reading of the
                ' Object value happens in GetDataSetCompletedEventArgs.
                RaiseEvent GetDataSetCompleted(Me, New GetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStatement", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetStatement(ByVal statementId As Integer) As String
            ' statementId is an Integer and is serialized as an integer element. Zero or negative
            ' ids are sent unchanged, since no range is checked here.
            Dim results() As Object = Me.Invoke("GetStatement", New Object() {statementId})
            ' A missing return value turns into Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStatement(ByVal statementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must go back to EndGetStatement on this instance.
            Return Me.BeginInvoke("GetStatement", New Object() {statementId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStatement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks if the call is still running and rethrows its exception if it failed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStatementAsync(ByVal statementId As Integer)
            ' Passes Nothing as userState.
            Me.GetStatementAsync(statementId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStatementAsync(ByVal statementId As Integer, ByVal userState As Object)
            ' Wires OnGetStatementOperationCompleted once, the first time this is called.
            If (Me.GetStatementOperationCompleted Is Nothing) Then
                Me.GetStatementOperationCompleted = AddressOf Me.OnGetStatementOperationCompleted
            End If
            ' Returns right away; the result is delivered by raising GetStatementCompleted.
            Me.InvokeAsync("GetStatement", New Object() {statementId}, Me.GetStatementOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatementOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so no args are built when no handler is attached.
            If (Not (Me.GetStatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome into GetStatementCompletedEventArgs without looking at it.
                RaiseEvent GetStatementCompleted(Me, New GetStatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorScanEventImage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorScanEventImage(ByVal pVendorId As String, ByVal pOccurenceId As String) As String
            ' Both ids are strings and go out as elements named pVendorId and pOccurenceId, so
            ' those spellings are part of the wire format and must not be changed on one side
            ' only.
            Dim results() As Object = Me.Invoke("GetVendorScanEventImage", New Object() {pVendorId, pOccurenceId})
            ' The reply value is returned as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorScanEventImage(ByVal pVendorId As String, ByVal pOccurenceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting; EndGetVendorScanEventImage collects the reply.
            Return Me.BeginInvoke("GetVendorScanEventImage", New Object() {pVendorId, pOccurenceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorScanEventImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pairs only with BeginGetVendorScanEventImage.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorScanEventImageAsync(ByVal pVendorId As String, ByVal pOccurenceId As String)
            ' Forwards with a Nothing userState.
            Me.GetVendorScanEventImageAsync(pVendorId, pOccurenceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorScanEventImageAsync(ByVal pVendorId As String, ByVal pOccurenceId As String, ByVal userState As Object)
            ' Points the field at OnGetVendorScanEventImageOperationCompleted on first use.
            If (Me.GetVendorScanEventImageOperationCompleted Is Nothing) Then
                Me.GetVendorScanEventImageOperationCompleted = AddressOf Me.OnGetVendorScanEventImageOperationCompleted
            End If
            ' Sends the same two-element array as the blocking call; the outcome comes through
            ' GetVendorScanEventImageCompleted.
            Me.InvokeAsync("GetVendorScanEventImage", New Object() {pVendorId, pOccurenceId}, Me.GetVendorScanEventImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorScanEventImageOperationCompleted(ByVal arg As Object)
            ' If nothing is listening, the outcome, including any error, is dropped.
            If (Not (Me.GetVendorScanEventImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The base class supplies Results, Error, Cancelled and UserState, and they are
                ' copied across.
                RaiseEvent GetVendorScanEventImageCompleted(Me, New GetVendorScanEventImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorImage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorImage(ByVal pVendorId As String, ByVal pAddedDate As Date) As String
            ' The image is looked up by vendor id together with a Date. Date cannot be Nothing, so
            ' callers always send a concrete timestamp, and it must match what the server stored
            ' for the lookup to succeed.
            Dim results() As Object = Me.Invoke("GetVendorImage", New Object() {pVendorId, pAddedDate})
            ' The image comes back as a string; any decoding into image bytes is up to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorImage(ByVal pVendorId As String, ByVal pAddedDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order vendor id then date must match the parameter list.
            Return Me.BeginInvoke("GetVendorImage", New Object() {pVendorId, pAddedDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any exception raised by the background call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorImageAsync(ByVal pVendorId As String, ByVal pAddedDate As Date)
            ' Passes Nothing as userState.
            Me.GetVendorImageAsync(pVendorId, pAddedDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorImageAsync(ByVal pVendorId As String, ByVal pAddedDate As Date, ByVal userState As Object)
            ' Lazily wires OnGetVendorImageOperationCompleted.
            If (Me.GetVendorImageOperationCompleted Is Nothing) Then
                Me.GetVendorImageOperationCompleted = AddressOf Me.OnGetVendorImageOperationCompleted
            End If
            ' Returns immediately; the reply is raised through GetVendorImageCompleted.
            Me.InvokeAsync("GetVendorImage", New Object() {pVendorId, pAddedDate}, Me.GetVendorImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorImageOperationCompleted(ByVal arg As Object)
            ' Skips building the args when the event has no subscribers.
            If (Not (Me.GetVendorImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Outcome fields are passed through without inspection.
                RaiseEvent GetVendorImageCompleted(Me, New GetVendorImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVendorImage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteVendorImage(ByVal vendorId As String, ByVal addedDate As Date) As String
            ' Sends the vendor id and date in the same way as GetVendorImage. The string that
            ' comes back is passed to the caller unread, so this method throws only for a fault or
            ' transport error.
            Dim results() As Object = Me.Invoke("DeleteVendorImage", New Object() {vendorId, addedDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteVendorImage(ByVal vendorId As String, ByVal addedDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be finished with EndDeleteVendorImage.
            Return Me.BeginInvoke("DeleteVendorImage", New Object() {vendorId, addedDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteVendorImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives back the server's reply string, or rethrows the failure.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorImageAsync(ByVal vendorId As String, ByVal addedDate As Date)
            ' Forwards with Nothing as userState.
            Me.DeleteVendorImageAsync(vendorId, addedDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorImageAsync(ByVal vendorId As String, ByVal addedDate As Date, ByVal userState As Object)
            ' Assigns the delegate once and then reuses it.
            If (Me.DeleteVendorImageOperationCompleted Is Nothing) Then
                Me.DeleteVendorImageOperationCompleted = AddressOf Me.OnDeleteVendorImageOperationCompleted
            End If
            ' Starts the delete request; its outcome comes through DeleteVendorImageCompleted.
            Me.InvokeAsync("DeleteVendorImage", New Object() {vendorId, addedDate}, Me.DeleteVendorImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteVendorImageOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the delete is not reported anywhere.
            If (Not (Me.DeleteVendorImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome unchanged into DeleteVendorImageCompletedEventArgs.
                RaiseEvent DeleteVendorImageCompleted(Me, New DeleteVendorImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorImageAndOccurence", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveVendorImageAndOccurence(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String) As String
            ' The three XML documents travel as plain string values, not nested XML, so the
            ' serializer escapes their markup; for example, <a/> is sent as &lt;a/&gt;. The server
            ' must read each element's text to get the document back. pModifyUserId is sent as the
            ' fourth element.
            Dim results() As Object = Me.Invoke("SaveVendorImageAndOccurence", New Object() {pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId})
            ' The server's reply string is returned unread.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorImageAndOccurence(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-element array, in the same order as the parameters.
            Return Me.BeginInvoke("SaveVendorImageAndOccurence", New Object() {pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorImageAndOccurence(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the background save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAndOccurenceAsync(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String)
            ' Passes Nothing as userState.
            Me.SaveVendorImageAndOccurenceAsync(pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAndOccurenceAsync(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The completion delegate is created on first use only.
            If (Me.SaveVendorImageAndOccurenceOperationCompleted Is Nothing) Then
                Me.SaveVendorImageAndOccurenceOperationCompleted = AddressOf Me.OnSaveVendorImageAndOccurenceOperationCompleted
            End If
            ' Starts the save and returns; completion is reported through
            ' SaveVendorImageAndOccurenceCompleted.
            Me.InvokeAsync("SaveVendorImageAndOccurence", New Object() {pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId}, Me.SaveVendorImageAndOccurenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorImageAndOccurenceOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the save's outcome and any error go unseen.
            If (Not (Me.SaveVendorImageAndOccurenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four outcome fields through unchanged.
                RaiseEvent SaveVendorImageAndOccurenceCompleted(Me, New SaveVendorImageAndOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorImage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorImage(ByVal pVendorImageXml As String, ByVal pModifyUserId As String) As String
            ' The order in which the two attributes are listed does not affect behaviour. As in
            ' SaveVendorImageAndOccurence, the image XML is sent as escaped text alongside
            ' pModifyUserId.
            Dim results() As Object = Me.Invoke("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorImage(ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult must be passed to EndSaveVendorImage to get the reply.
            Return Me.BeginInvoke("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any exception raised by the background call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAsync(ByVal pVendorImageXml As String, ByVal pModifyUserId As String)
            ' Passes Nothing as userState.
            Me.SaveVendorImageAsync(pVendorImageXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAsync(ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' Wires OnSaveVendorImageOperationCompleted the first time only.
            If (Me.SaveVendorImageOperationCompleted Is Nothing) Then
                Me.SaveVendorImageOperationCompleted = AddressOf Me.OnSaveVendorImageOperationCompleted
            End If
            ' Returns immediately; the result arrives through SaveVendorImageCompleted.
            Me.InvokeAsync("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId}, Me.SaveVendorImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorImageOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when nobody has subscribed.
            If (Not (Me.SaveVendorImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome into SaveVendorImageCompletedEventArgs.
                RaiseEvent SaveVendorImageCompleted(Me, New SaveVendorImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorImages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorImages(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object) As String
            ' The three id lists are strings. The three dates and the load flag are typed Object,
            ' so callers can pass Nothing or a value of any type, and the serializer writes each
            ' one according to its runtime type. Seven arguments go out in the declared order.
            Dim results() As Object = Me.Invoke("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData})
            ' Returns the reply as a string, or Nothing if the reply has no value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
