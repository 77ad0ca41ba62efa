' Client-side SOAP proxy methods that send vendor, compliance-buy, check and vendor-ranking
' requests to a web service and return each reply as a string. Most operations come in three
' calling styles built on the SoapHttpClientProtocol base class: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async call through
' InvokeAsync. For the event style, each operation lazily stores one completion delegate in a
' field and passes it to InvokeAsync. When the base class calls that delegate back, the
' InvokeCompletedEventArgs is rewrapped in an operation-specific event argument, and the matching
' Completed event is raised only if it has a subscriber.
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
        ''' Completion callback for the GetVendorByCounty event-style call. The base class runs it
        ''' through the AsyncOperation captured when InvokeAsync started, so it executes on the
        ''' caller's synchronization context (for example a UI thread) when there is one.
        ''' </summary>
        Private Sub OnGetVendorByCountyOperationCompleted(ByVal arg As Object)
            ' GetVendorByCountyCompletedEvent is the backing delegate VB creates for the
            ' GetVendorByCountyCompleted event. Not binds more loosely than Is, so this tests for
            ' a subscriber, and with no subscriber the reply is dropped.
            If (Not (Me.GetVendorByCountyCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so
                ' this cast succeeds for calls the base class completes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a subscriber
                ' can check Error and Cancelled before reading the result and can use UserState to
                ' tell overlapping calls apart.
                RaiseEvent GetVendorByCountyCompleted(Me, New GetVendorByCountyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Literal use and Wrapped style, the body is one element named after the operation in
        ''' RequestNamespace, with one child per parameter named after that parameter. Renaming
        ''' countyCd, vendorId or fiscalYear therefore changes the XML the service receives, and the
        ''' action string must match the service's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsByCountyListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorsByCountyListItems(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String) As String
            ' Invoke blocks until the reply arrives and finds this method's SOAP metadata by the
            ' name string, so the string must equal the method name and the array must follow
            ' signature order. A SOAP fault surfaces as a thrown SoapException, not as a return
            ' value.
            Dim results() As Object = Me.Invoke("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear})
            ' The operation has a single return value, so it sits at index 0. CType passes Nothing
            ' through, so callers must allow for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns immediately. callback runs when the
        ''' reply arrives, and asyncState is carried on the returned IAsyncResult for that callback
        ''' to read.
        ''' </summary>
        Public Function BeginGetVendorsByCountyListItems(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same name string and argument order as the blocking call, because both
            ' resolve the same SOAP metadata, including the CompressionSoapExtension declared on
            ' the synchronous method.
            Return Me.BeginInvoke("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginGetVendorsByCountyListItems. EndInvoke waits if
        ''' the call is still running and rethrows any failure, so errors on the Begin path surface
        ''' here and not in Begin.
        ''' </summary>
        Public Function EndGetVendorsByCountyListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the single return value in the same way as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState, so the completed handler sees Nothing as UserState
        ''' and cannot tell overlapping calls made this way apart.
        ''' </summary>
        Public Overloads Sub GetVendorsByCountyListItemsAsync(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String)
            Me.GetVendorsByCountyListItemsAsync(countyCd, vendorId, fiscalYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed to the completed event and is the token CancelAsync uses to cancel
        ''' this call. Two calls pending at once need different userState objects, because the base
        ''' class rejects a second pending call whose userState is already in use.
        ''' </summary>
        Public Overloads Sub GetVendorsByCountyListItemsAsync(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String, ByVal userState As Object)
            ' The delegate is built on first use and kept in the field, so later calls reuse one
            ' instance instead of allocating a new one each time.
            If (Me.GetVendorsByCountyListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorsByCountyListItemsOperationCompleted = AddressOf Me.OnGetVendorsByCountyListItemsOperationCompleted
            End If
            ' InvokeAsync returns at once and later posts the outcome to
            ' OnGetVendorsByCountyListItemsOperationCompleted, so the reply reaches the caller
            ' only through the GetVendorsByCountyListItemsCompleted event.
            Me.InvokeAsync("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear}, Me.GetVendorsByCountyListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same unpacking as the other completion callbacks, but the results are wrapped in
        ''' GetVendorsByCountyListItemsCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetVendorsByCountyListItemsOperationCompleted(ByVal arg As Object)
            ' With no handler attached to GetVendorsByCountyListItemsCompleted, the finished call
            ' raises nothing and its result is discarded.
            If (Not (Me.GetVendorsByCountyListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorsByCountyListItemsCompleted(Me, New GetVendorsByCountyListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single Integer is sent as a percentage child element; for example, 10 becomes
        ''' &lt;percentage&gt;10&lt;/percentage&gt;. The proxy checks no range, so zero, negatives
        ''' or values above 100 go out unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRoutineMonitoringReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetRoutineMonitoringReportListItems(ByVal percentage As Integer) As String
            ' The Integer is boxed into the Object array, and Invoke serializes it using the
            ' method's declared parameter type.
            Dim results() As Object = Me.Invoke("GetRoutineMonitoringReportListItems", New Object() {percentage})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetRoutineMonitoringReportListItems. Pair it with
        ''' EndGetRoutineMonitoringReportListItems to get the string or the failure.
        ''' </summary>
        Public Function BeginGetRoutineMonitoringReportListItems(ByVal percentage As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRoutineMonitoringReportListItems", New Object() {percentage}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Passing an IAsyncResult from a different Begin method here would not be caught at
        ''' compile time, because every Begin method returns the same interface type.
        ''' </summary>
        Public Function EndGetRoutineMonitoringReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, which suits a single call at a time.
        ''' </summary>
        Public Overloads Sub GetRoutineMonitoringReportListItemsAsync(ByVal percentage As Integer)
            Me.GetRoutineMonitoringReportListItemsAsync(percentage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form. The result or error arrives through
        ''' GetRoutineMonitoringReportListItemsCompleted, raised from
        ''' OnGetRoutineMonitoringReportListItemsOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetRoutineMonitoringReportListItemsAsync(ByVal percentage As Integer, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate, shared by every later call to
            ' this operation.
            If (Me.GetRoutineMonitoringReportListItemsOperationCompleted Is Nothing) Then
                Me.GetRoutineMonitoringReportListItemsOperationCompleted = AddressOf Me.OnGetRoutineMonitoringReportListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetRoutineMonitoringReportListItems", New Object() {percentage}, Me.GetRoutineMonitoringReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Rewraps the base-class outcome as GetRoutineMonitoringReportListItemsCompletedEventArgs
        ''' and raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OnGetRoutineMonitoringReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRoutineMonitoringReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRoutineMonitoringReportListItemsCompleted(Me, New GetRoutineMonitoringReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' corporateParentId is a String, so Nothing or an empty value is passed to the service
        ''' without any check in this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetCorporateVendors(ByVal corporateParentId As String) As String
            ' One-element argument array. The result is read from index 0, as in every blocking
            ' call here.
            Dim results() As Object = Me.Invoke("GetCorporateVendors", New Object() {corporateParentId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of GetCorporateVendors. asyncState is opaque to the proxy and is handed back
        ''' only through the IAsyncResult.
        ''' </summary>
        Public Function BeginGetCorporateVendors(ByVal corporateParentId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateVendors", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives if it has not already, then returns it or rethrows the
        ''' failure from the call.
        ''' </summary>
        Public Function EndGetCorporateVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState to the overload that does the work.
        ''' </summary>
        Public Overloads Sub GetCorporateVendorsAsync(ByVal corporateParentId As String)
            Me.GetCorporateVendorsAsync(corporateParentId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created once and reused. Events from all pending
        ''' GetCorporateVendors calls arrive at the same GetCorporateVendorsCompleted handler,
        ''' separated only by their userState.
        ''' </summary>
        Public Overloads Sub GetCorporateVendorsAsync(ByVal corporateParentId As String, ByVal userState As Object)
            If (Me.GetCorporateVendorsOperationCompleted Is Nothing) Then
                Me.GetCorporateVendorsOperationCompleted = AddressOf Me.OnGetCorporateVendorsOperationCompleted
            End If
            Me.InvokeAsync("GetCorporateVendors", New Object() {corporateParentId}, Me.GetCorporateVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that raises GetCorporateVendorsCompleted with the results, error,
        ''' cancel flag and userState from the base class.
        ''' </summary>
        Private Sub OnGetCorporateVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateVendorsCompleted(Me, New GetCorporateVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XML is passed as a plain String, so XmlSerializer writes it as escaped text inside
        ''' the complianceBuyXml element, not as nested markup. A "&lt;" travels as "&amp;lt;", and
        ''' the service must parse the string itself. startDate is sent as an xs:dateTime value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveComplianceBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String) As String
            ' The argument order must stay startDate, parentId, isEvent, complianceBuyXml. Because
            ' the array is typed Object, a reordering still compiles and only shows up when the
            ' request is serialized or processed.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the save. Nothing is known to be saved until EndSaveComplianceBuyFollowup
        ''' returns without throwing.
        ''' </summary>
        Public Function BeginSaveComplianceBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault returned by the service for the save is rethrown here, not in the Begin call.
        ''' </summary>
        Public Function EndSaveComplianceBuyFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the save with no userState, so concurrent saves made through this overload cannot
        ''' be told apart in the completed event.
        ''' </summary>
        Public Overloads Sub SaveComplianceBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String)
            Me.SaveComplianceBuyFollowupAsync(startDate, parentId, isEvent, complianceBuyXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' The outcome of the save, including any error, is reported only through
        ''' SaveComplianceBuyFollowupCompleted, so callers that skip that event never learn whether
        ''' it failed.
        ''' </summary>
        Public Overloads Sub SaveComplianceBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String, ByVal userState As Object)
            If (Me.SaveComplianceBuyFollowupOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyFollowupOperationCompleted = AddressOf Me.OnSaveComplianceBuyFollowupOperationCompleted
            End If
            Me.InvokeAsync("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml}, Me.SaveComplianceBuyFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in SaveComplianceBuyFollowupCompletedEventArgs and raises the event
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveComplianceBuyFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveComplianceBuyFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplianceBuyFollowupCompleted(Me, New SaveComplianceBuyFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SaveComplianceBuyFollowup, but for the SaveComplianceBuyFollowupNode
        ''' action. The XML text goes in an element named EorfXml with that exact capitalization,
        ''' because Wrapped style takes the element name from the parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyFollowupNode", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveComplianceBuyFollowupNode(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EorfXml As String) As String
            ' The fourth array slot carries EorfXml in the position the save operation uses for
            ' complianceBuyXml.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyFollowupNode", New Object() {startDate, parentId, isEvent, EorfXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of SaveComplianceBuyFollowupNode, with the same four arguments in the
        ''' same order.
        ''' </summary>
        Public Function BeginSaveComplianceBuyFollowupNode(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EorfXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveComplianceBuyFollowupNode", New Object() {startDate, parentId, isEvent, EorfXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of the node save, or rethrows the exception from the call.
        ''' </summary>
        Public Function EndSaveComplianceBuyFollowupNode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub SaveComplianceBuyFollowupNodeAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EorfXml As String)
            Me.SaveComplianceBuyFollowupNodeAsync(startDate, parentId, isEvent, EorfXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style save. The result arrives through SaveComplianceBuyFollowupNodeCompleted.
        ''' </summary>
        Public Overloads Sub SaveComplianceBuyFollowupNodeAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EorfXml As String, ByVal userState As Object)
            If (Me.SaveComplianceBuyFollowupNodeOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyFollowupNodeOperationCompleted = AddressOf Me.OnSaveComplianceBuyFollowupNodeOperationCompleted
            End If
            Me.InvokeAsync("SaveComplianceBuyFollowupNode", New Object() {startDate, parentId, isEvent, EorfXml}, Me.SaveComplianceBuyFollowupNodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the node save. It uses the same subscriber check as the other
        ''' callbacks.
        ''' </summary>
        Private Sub OnSaveComplianceBuyFollowupNodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveComplianceBuyFollowupNodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplianceBuyFollowupNodeCompleted(Me, New SaveComplianceBuyFollowupNodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two strings, stateWicId then userId, and returns the service's string reply. The
        ''' proxy checks neither value for Nothing or empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VoidComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function VoidComplianceBuy(ByVal stateWicId As String, ByVal userId As String) As String
            ' The order of stateWicId and userId in this array must match the signature, or the
            ' two values would travel under each other's element names.
            Dim results() As Object = Me.Invoke("VoidComplianceBuy", New Object() {stateWicId, userId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of VoidComplianceBuy, carrying the same two arguments.
        ''' </summary>
        Public Function BeginVoidComplianceBuy(ByVal stateWicId As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoidComplianceBuy", New Object() {stateWicId, userId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the void started by BeginVoidComplianceBuy and returns its reply or rethrows
        ''' its failure.
        ''' </summary>
        Public Function EndVoidComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Void without a userState token; such a call cannot be targeted individually by
        ''' CancelAsync when others are pending.
        ''' </summary>
        Public Overloads Sub VoidComplianceBuyAsync(ByVal stateWicId As String, ByVal userId As String)
            Me.VoidComplianceBuyAsync(stateWicId, userId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style void. Completion is reported through VoidComplianceBuyCompleted with the
        ''' caller's userState.
        ''' </summary>
        Public Overloads Sub VoidComplianceBuyAsync(ByVal stateWicId As String, ByVal userId As String, ByVal userState As Object)
            If (Me.VoidComplianceBuyOperationCompleted Is Nothing) Then
                Me.VoidComplianceBuyOperationCompleted = AddressOf Me.OnVoidComplianceBuyOperationCompleted
            End If
            Me.InvokeAsync("VoidComplianceBuy", New Object() {stateWicId, userId}, Me.VoidComplianceBuyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VoidComplianceBuyCompleted when a handler exists; otherwise the outcome of the
        ''' void is not reported anywhere.
        ''' </summary>
        Private Sub OnVoidComplianceBuyOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoidComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidComplianceBuyCompleted(Me, New VoidComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike VoidComplianceBuy, this action takes only stateWicId and sends no userId element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VoidEBTComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function VoidEBTComplianceBuy(ByVal stateWicId As String) As String
            ' Single-element argument array for the VoidEBTComplianceBuy action.
            Dim results() As Object = Me.Invoke("VoidEBTComplianceBuy", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of VoidEBTComplianceBuy.
        ''' </summary>
        Public Function BeginVoidEBTComplianceBuy(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoidEBTComplianceBuy", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call started by BeginVoidEBTComplianceBuy and returns the string reply.
        ''' </summary>
        Public Function EndVoidEBTComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VoidEBTComplianceBuyAsync(ByVal stateWicId As String)
            Me.VoidEBTComplianceBuyAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style form; completion goes to OnVoidEBTComplianceBuyOperationCompleted and then
        ''' to VoidEBTComplianceBuyCompleted.
        ''' </summary>
        Public Overloads Sub VoidEBTComplianceBuyAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.VoidEBTComplianceBuyOperationCompleted Is Nothing) Then
                Me.VoidEBTComplianceBuyOperationCompleted = AddressOf Me.OnVoidEBTComplianceBuyOperationCompleted
            End If
            Me.InvokeAsync("VoidEBTComplianceBuy", New Object() {stateWicId}, Me.VoidEBTComplianceBuyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Rewraps the base-class outcome as VoidEBTComplianceBuyCompletedEventArgs.
        ''' </summary>
        Private Sub OnVoidEBTComplianceBuyOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoidEBTComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidEBTComplianceBuyCompleted(Me, New VoidEBTComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Despite the yes/no name, the return type is String, not Boolean, so callers must
        ''' interpret the reply text themselves; CType does no conversion of its content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasUnvoidedChecks", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function HasUnvoidedChecks(ByVal stateWicId As String) As String
            ' Sends stateWicId alone and returns whatever string the service produced.
            Dim results() As Object = Me.Invoke("HasUnvoidedChecks", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of HasUnvoidedChecks.
        ''' </summary>
        Public Function BeginHasUnvoidedChecks(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasUnvoidedChecks", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply, which callers still have to interpret.
        ''' </summary>
        Public Function EndHasUnvoidedChecks(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub HasUnvoidedChecksAsync(ByVal stateWicId As String)
            Me.HasUnvoidedChecksAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style check. The answer arrives through HasUnvoidedChecksCompleted.
        ''' </summary>
        Public Overloads Sub HasUnvoidedChecksAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.HasUnvoidedChecksOperationCompleted Is Nothing) Then
                Me.HasUnvoidedChecksOperationCompleted = AddressOf Me.OnHasUnvoidedChecksOperationCompleted
            End If
            Me.InvokeAsync("HasUnvoidedChecks", New Object() {stateWicId}, Me.HasUnvoidedChecksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that raises HasUnvoidedChecksCompleted only when subscribed.
        ''' </summary>
        Private Sub OnHasUnvoidedChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasUnvoidedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasUnvoidedChecksCompleted(Me, New HasUnvoidedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three Integers are sent as plain numbers. The proxy checks no range, so a month of 0 or
        ''' 13 is passed to the service unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorRankingInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorRankingInfo(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer) As String
            ' The values go in the order peerGroupId, month, year. Since all three are Integers,
            ' swapping two of them would compile and send wrong values silently.
            Dim results() As Object = Me.Invoke("GetVendorRankingInfo", New Object() {peerGroupId, month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of GetVendorRankingInfo, with the same three-Integer order.
        ''' </summary>
        Public Function BeginGetVendorRankingInfo(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorRankingInfo", New Object() {peerGroupId, month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the ranking reply string or rethrows the failure from the call.
        ''' </summary>
        Public Function EndGetVendorRankingInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVendorRankingInfoAsync(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer)
            Me.GetVendorRankingInfoAsync(peerGroupId, month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style ranking request. The delegate is created once, and the reply comes through
        ''' GetVendorRankingInfoCompleted.
        ''' </summary>
        Public Overloads Sub GetVendorRankingInfoAsync(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetVendorRankingInfoOperationCompleted Is Nothing) Then
                Me.GetVendorRankingInfoOperationCompleted = AddressOf Me.OnGetVendorRankingInfoOperationCompleted
            End If
            Me.InvokeAsync("GetVendorRankingInfo", New Object() {peerGroupId, month, year}, Me.GetVendorRankingInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in GetVendorRankingInfoCompletedEventArgs and raises the event only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetVendorRankingInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorRankingInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorRankingInfoCompleted(Me, New GetVendorRankingInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' allPeerGroup is a Char, and XmlSerializer writes a Char as its numeric character code,
        ''' so "Y"c goes out as 89 and "N"c as 78, not as a letter. The other parameters keep their
        ''' mixed capitalization as element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadVendorRankingOfChecksRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function LoadVendorRankingOfChecksRedeemed(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char) As String
            ' The array order peerGroupID, SelectedMonth, SelectedYear, allPeerGroup must match
            ' the signature. The three Integers can be swapped without any compile error.
            Dim results() As Object = Me.Invoke("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of LoadVendorRankingOfChecksRedeemed, with the same four arguments.
        ''' </summary>
        Public Function BeginLoadVendorRankingOfChecksRedeemed(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun by BeginLoadVendorRankingOfChecksRedeemed and returns the reply
        ''' string or rethrows its error.
        ''' </summary>
        Public Function EndLoadVendorRankingOfChecksRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four arguments with Nothing as userState to the overload that takes a
        ''' userState.
        ''' </summary>
        Public Overloads Sub LoadVendorRankingOfChecksRedeemedAsync(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char)
            Me.LoadVendorRankingOfChecksRedeemedAsync(peerGroupID, SelectedMonth, SelectedYear, allPeerGroup, Nothing)
        End Sub
        
    End Class
    
End Namespace
