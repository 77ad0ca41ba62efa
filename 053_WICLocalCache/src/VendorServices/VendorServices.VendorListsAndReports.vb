' Client-side calls to the vendor web service's voucher, vendor listing, training, profile and
' report operations, each sent as a SOAP request through the SoapHttpClientProtocol base.
' Operations are offered in up to three styles: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, and an event-based Async overload. The Async overload uses a
' cached per-operation delegate and a private handler that raises the matching Completed event.
' All three styles name the operation with the same string and pack arguments into an object array
' in declared parameter order, so the method name, that string, the array order and the method's
' attributes must stay in step. Responses come back as an object array whose first item is the
' return value, which most methods cast to String.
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
        
        ''' <summary>
        ''' Event-based variant: it returns once the request is queued, and the outcome arrives
        ''' later through the SaveVoucherDetailsCompleted event rather than as a return value. The
        ''' three XML strings are sent in this order as the operation's parameters. userState is
        ''' handed back unchanged in the event arguments, so a caller running several calls at once
        ''' can tell their completions apart.
        ''' </summary>
        Public Overloads Sub SaveVoucherDetailsAsync(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so every later
            ' async call of this operation reuses that one delegate instance instead of creating a
            ' new one.
            If (Me.SaveVoucherDetailsOperationCompleted Is Nothing) Then
                Me.SaveVoucherDetailsOperationCompleted = AddressOf Me.OnSaveVoucherDetailsOperationCompleted
            End If
            ' InvokeAsync serializes the argument array under the operation name. When the
            ' response or a failure arrives, it calls the stored delegate through the
            ' synchronization context captured at this call, so a handler started from a UI thread
            ' runs back on that thread.
            Me.InvokeAsync("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml}, Me.SaveVoucherDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base protocol's completion data as a plain Object, because the callback
        ''' signature carries one untyped argument, and turns it into this operation's own event
        ''' arguments.
        ''' </summary>
        Private Sub OnSaveVoucherDetailsOperationCompleted(ByVal arg As Object)
            ' The event's implicit backing delegate is Nothing while no handler is attached.
            ' Skipping in that case avoids building event arguments nobody will read, and it also
            ' means an error from such a call is not surfaced anywhere by this method.
            If (Not (Me.SaveVoucherDetailsCompletedEvent) Is Nothing) Then
                ' The cast is needed because arg is typed Object. It holds when the delegate is
                ' called by InvokeAsync, which supplies InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so handlers
                ' should check Error and Cancelled before reading the operation's result.
                RaiseEvent SaveVoucherDetailsCompleted(Me, New SaveVoucherDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CompressionSoapExtension is attached to this method alongside the SOAP binding. The
        ''' SoapDocumentMethod attribute fixes the SOAPAction URI and wraps the parameters in an
        ''' element named after the operation, in the given namespace. It also serializes them as
        ''' literal XML rather than SOAP-encoded data, so the server must expect the same action and
        ''' namespace.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateVoucherBatchTotals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVoucherBatchTotals(ByVal voucherBatchXml As String) As String
            ' Invoke finds this proxy method by the name string to read its attributes and
            ' parameter types, so the string must match the method name exactly. The XML string
            ' becomes the only child of the wrapped request element.
            Dim results() As Object = Me.Invoke("UpdateVoucherBatchTotals", New Object() {voucherBatchXml})
            ' The response arrives as an object array holding the return value first. A SOAP fault
            ' is thrown as an exception by Invoke before this line is reached.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the response arrives,
        ''' and asyncState is exposed as AsyncState on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginUpdateVoucherBatchTotals(ByVal voucherBatchXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateVoucherBatchTotals", New Object() {voucherBatchXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginUpdateVoucherBatchTotals. EndInvoke waits for
        ''' the call to finish and rethrows any fault; otherwise the first element is the returned
        ''' string.
        ''' </summary>
        Public Function EndUpdateVoucherBatchTotals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state, so the completion arguments report UserState as
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub UpdateVoucherBatchTotalsAsync(ByVal voucherBatchXml As String)
            Me.UpdateVoucherBatchTotalsAsync(voucherBatchXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate and InvokeAsync sequence as SaveVoucherDetailsAsync, with the batch
        ''' XML as the only argument.
        ''' </summary>
        Public Overloads Sub UpdateVoucherBatchTotalsAsync(ByVal voucherBatchXml As String, ByVal userState As Object)
            If (Me.UpdateVoucherBatchTotalsOperationCompleted Is Nothing) Then
                Me.UpdateVoucherBatchTotalsOperationCompleted = AddressOf Me.OnUpdateVoucherBatchTotalsOperationCompleted
            End If
            Me.InvokeAsync("UpdateVoucherBatchTotals", New Object() {voucherBatchXml}, Me.UpdateVoucherBatchTotalsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateVoucherBatchTotalsCompleted only when a handler is attached, passing on the
        ''' invocation outcome as received.
        ''' </summary>
        Private Sub OnUpdateVoucherBatchTotalsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateVoucherBatchTotalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateVoucherBatchTotalsCompleted(Me, New UpdateVoucherBatchTotalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, this operation is declared to return Object, so the runtime type
        ''' of the result depends on what the XML serializer reads from the response.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorListings", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [GetVendorListings](ByVal isByVendorId As Boolean) As Object
            ' The Boolean is boxed into the argument array as the only wrapped parameter. Its
            ' element name in the request comes from the parameter name isByVendorId, so renaming
            ' the parameter changes the XML sent.
            Dim results() As Object = Me.Invoke("GetVendorListings", New Object() {isByVendorId})
            ' Returned without a cast, so callers convert the result themselves.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begin half of the asynchronous pair; the returned IAsyncResult is what
        ''' EndGetVendorListings needs to collect the value.
        ''' </summary>
        Public Function BeginGetVendorListings(ByVal isByVendorId As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorListings", New Object() {isByVendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorListings(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Untyped, like the synchronous call, so the same conversion burden falls on the
            ' caller.
            Return results(0)
        End Function
        
        Public Overloads Sub GetVendorListingsAsync(ByVal isByVendorId As Boolean)
            Me.GetVendorListingsAsync(isByVendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: the result reaches GetVendorListingsCompleted handlers through the
        ''' completion arguments, keyed by userState.
        ''' </summary>
        Public Overloads Sub GetVendorListingsAsync(ByVal isByVendorId As Boolean, ByVal userState As Object)
            If (Me.GetVendorListingsOperationCompleted Is Nothing) Then
                Me.GetVendorListingsOperationCompleted = AddressOf Me.OnGetVendorListingsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorListings", New Object() {isByVendorId}, Me.GetVendorListingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorListingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorListingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorListingsCompleted(Me, New GetVendorListingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingAttended", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [GetTrainingAttended](ByVal trainingId As Integer) As String
            ' The Integer trainingId is boxed into a one-element argument array and sent as the
            ' wrapped parameter named trainingId.
            Dim results() As Object = Me.Invoke("GetTrainingAttended", New Object() {trainingId})
            ' CType of a Nothing element yields Nothing rather than throwing, so an absent return
            ' value reaches the caller as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTrainingAttended(ByVal trainingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingAttended", New Object() {trainingId}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingAttended(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingAttendedAsync(ByVal trainingId As Integer)
            Me.GetTrainingAttendedAsync(trainingId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation keeps its own completion delegate field, so completions of
        ''' GetTrainingAttended never reach another operation's event.
        ''' </summary>
        Public Overloads Sub GetTrainingAttendedAsync(ByVal trainingId As Integer, ByVal userState As Object)
            If (Me.GetTrainingAttendedOperationCompleted Is Nothing) Then
                Me.GetTrainingAttendedOperationCompleted = AddressOf Me.OnGetTrainingAttendedOperationCompleted
            End If
            Me.InvokeAsync("GetTrainingAttended", New Object() {trainingId}, Me.GetTrainingAttendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingAttendedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingAttendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingAttendedCompleted(Me, New GetTrainingAttendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorProfile", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorProfile(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Arguments go in declared order: vendorId, startDate, endDate. Invoke matches array
            ' positions to the method's parameters, so swapping the two Date entries would still
            ' serialize but would send the start date as endDate.
            Dim results() As Object = Me.Invoke("GetVendorProfile", New Object() {vendorId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState follow the three operation parameters and are only used locally;
        ''' they are not sent to the server.
        ''' </summary>
        Public Function BeginGetVendorProfile(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorProfile", New Object() {vendorId, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorProfileAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetVendorProfileAsync(vendorId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same three-argument array as the synchronous call, so the request body is
        ''' identical whichever style is used.
        ''' </summary>
        Public Overloads Sub GetVendorProfileAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetVendorProfileOperationCompleted Is Nothing) Then
                Me.GetVendorProfileOperationCompleted = AddressOf Me.OnGetVendorProfileOperationCompleted
            End If
            Me.InvokeAsync("GetVendorProfile", New Object() {vendorId, startDate, endDate}, Me.GetVendorProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorProfileCompleted(Me, New GetVendorProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendors() As String
            ' New Object(-1) {} has upper bound -1 and therefore zero elements, matching an
            ' operation with no parameters, so the wrapped request element is empty.
            Dim results() As Object = Me.Invoke("GetAllVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes only callback and state, because the operation has no parameters of its own.
            Return Me.BeginInvoke("GetAllVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendorsAsync()
            Me.GetAllVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With no parameters, userState is the only thing that distinguishes overlapping
        ''' GetAllVendors calls when their completions arrive.
        ''' </summary>
        Public Overloads Sub GetAllVendorsAsync(ByVal userState As Object)
            If (Me.GetAllVendorsOperationCompleted Is Nothing) Then
                Me.GetAllVendorsOperationCompleted = AddressOf Me.OnGetAllVendorsOperationCompleted
            End If
            Me.InvokeAsync("GetAllVendors", New Object(-1) {}, Me.GetAllVendorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllVendorsCompleted(Me, New GetAllVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorNames", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendorNames() As String
            ' Same empty-argument request as GetAllVendors; the server tells the two apart only by
            ' the operation name and action URI.
            Dim results() As Object = Me.Invoke("GetAllVendorNames", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendorNames(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllVendorNames", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendorNames(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendorNamesAsync()
            Me.GetAllVendorNamesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendorNamesAsync(ByVal userState As Object)
            If (Me.GetAllVendorNamesOperationCompleted Is Nothing) Then
                Me.GetAllVendorNamesOperationCompleted = AddressOf Me.OnGetAllVendorNamesOperationCompleted
            End If
            Me.InvokeAsync("GetAllVendorNames", New Object(-1) {}, Me.GetAllVendorNamesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorNamesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendorNamesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllVendorNamesCompleted(Me, New GetAllVendorNamesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The underscore is part of the operation name and must appear identically in the action
        ''' URI, the Invoke string and the method name.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendors_Report", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendors_Report() As String
            ' Parameterless, so the result depends only on the server-side operation.
            Dim results() As Object = Me.Invoke("GetAllVendors_Report", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendors_Report(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllVendors_Report", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendors_Report(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendors_ReportAsync()
            Me.GetAllVendors_ReportAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendors_ReportAsync(ByVal userState As Object)
            If (Me.GetAllVendors_ReportOperationCompleted Is Nothing) Then
                Me.GetAllVendors_ReportOperationCompleted = AddressOf Me.OnGetAllVendors_ReportOperationCompleted
            End If
            Me.InvokeAsync("GetAllVendors_Report", New Object(-1) {}, Me.GetAllVendors_ReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendors_ReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendors_ReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllVendors_ReportCompleted(Me, New GetAllVendors_ReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipReportListItems(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String) As String
            ' startDate, endDate and the highRiskMethod string are sent in that order. A
            ' highRiskMethod of Nothing is placed in the array as Nothing, and the serializer
            ' decides how it appears in the XML.
            Dim results() As Object = Me.Invoke("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTipReportListItems(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod}, callback, asyncState)
        End Function
        
        Public Function EndGetTipReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTipReportListItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String)
            Me.GetTipReportListItemsAsync(startDate, endDate, highRiskMethod, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState overload is the one that wires the completion delegate; the shorter
        ''' overload forwards here with Nothing.
        ''' </summary>
        Public Overloads Sub GetTipReportListItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String, ByVal userState As Object)
            If (Me.GetTipReportListItemsOperationCompleted Is Nothing) Then
                Me.GetTipReportListItemsOperationCompleted = AddressOf Me.OnGetTipReportListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod}, Me.GetTipReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTipReportListItemsCompleted(Me, New GetTipReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsWithNoRedemptionsInLast90Days", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorsWithNoRedemptionsInLast90Days(ByVal startDate As Date, ByVal endDate As Date) As String
            ' Both dates come from the caller and are sent as they are. Nothing here derives a
            ' window or checks that startDate precedes endDate, so any range the server applies
            ' comes from these two values.
            Dim results() As Object = Me.Invoke("GetVendorsWithNoRedemptionsInLast90Days", New Object() {startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorsWithNoRedemptionsInLast90Days(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorsWithNoRedemptionsInLast90Days", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorsWithNoRedemptionsInLast90Days(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorsWithNoRedemptionsInLast90DaysAsync(ByVal startDate As Date, ByVal endDate As Date)
            Me.GetVendorsWithNoRedemptionsInLast90DaysAsync(startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorsWithNoRedemptionsInLast90DaysAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetVendorsWithNoRedemptionsInLast90DaysOperationCompleted Is Nothing) Then
                Me.GetVendorsWithNoRedemptionsInLast90DaysOperationCompleted = AddressOf Me.OnGetVendorsWithNoRedemptionsInLast90DaysOperationCompleted
            End If
            Me.InvokeAsync("GetVendorsWithNoRedemptionsInLast90Days", New Object() {startDate, endDate}, Me.GetVendorsWithNoRedemptionsInLast90DaysOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsWithNoRedemptionsInLast90DaysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorsWithNoRedemptionsInLast90DaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorsWithNoRedemptionsInLast90DaysCompleted(Me, New GetVendorsWithNoRedemptionsInLast90DaysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split over two lines with &amp;. The constant pieces join into the
        ''' full operation name GetVendorWithoutMonitoringVisitReportListItems, so editing either
        ''' piece changes the SOAPAction the server sees.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorWithoutMonitoringVisitReportLi" & _
            "stItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorWithoutMonitoringVisitReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Uses fromDate and toDate rather than the startDate and endDate names of the other
            ' report calls. Because wrapped parameters are named after the method's parameters,
            ' these are the element names in the request.
            Dim results() As Object = Me.Invoke("GetVendorWithoutMonitoringVisitReportListItems", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorWithoutMonitoringVisitReportListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorWithoutMonitoringVisitReportListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorWithoutMonitoringVisitReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorWithoutMonitoringVisitReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetVendorWithoutMonitoringVisitReportListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Arguments go in the same from/to order as the synchronous call, so either style sends an
        ''' identical request.
        ''' </summary>
        Public Overloads Sub GetVendorWithoutMonitoringVisitReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorWithoutMonitoringVisitReportListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorWithoutMonitoringVisitReportListItemsOperationCompleted = AddressOf Me.OnGetVendorWithoutMonitoringVisitReportListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorWithoutMonitoringVisitReportListItems", New Object() {fromDate, toDate}, Me.GetVendorWithoutMonitoringVisitReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the invocation outcome to
        ''' GetVendorWithoutMonitoringVisitReportListItemsCompleted handlers, if any are attached.
        ''' </summary>
        Private Sub OnGetVendorWithoutMonitoringVisitReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorWithoutMonitoringVisitReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorWithoutMonitoringVisitReportListItemsCompleted(Me, New GetVendorWithoutMonitoringVisitReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorNoOnsiteVisits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorNoOnsiteVisits() As String
            ' Parameterless like GetAllVendors, sending an empty argument array and casting the
            ' first result element to String.
            Dim results() As Object = Me.Invoke("GetVendorNoOnsiteVisits", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for GetVendorNoOnsiteVisits; the IAsyncResult it returns is what EndInvoke
        ''' needs to produce the result array.
        ''' </summary>
        Public Function BeginGetVendorNoOnsiteVisits(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorNoOnsiteVisits", New Object(-1) {}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
