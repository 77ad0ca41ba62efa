' Client-side proxy members that call the VendorServices SOAP web service for vendor lookups,
' compliance-buy updates and report data. Each operation is exposed in up to four forms, and all
' of them hand the operation name and an Object array of arguments to the base
' SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and event-based Async overloads over InvokeAsync. For the event-based form, a
' per-operation callback field is filled on first use and reused. A private
' OnXxxOperationCompleted handler then turns the base class's InvokeCompletedEventArgs into an
' operation-specific Completed event. Every reply is read as element 0 of the returned object
' array and cast to String.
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
        ''' InvokeAsync calls this when a GetVendorByCounty request finishes. The callback is a
        ''' SendOrPostCallback, so its argument arrives typed as Object and has to be cast back
        ''' before use.
        ''' </summary>
        Private Sub OnGetVendorByCountyOperationCompleted(ByVal arg As Object)
            ' GetVendorByCountyCompletedEvent is the backing delegate VB creates for the
            ' GetVendorByCountyCompleted event. It is Nothing when no handler is attached, and in
            ' that case the outcome is dropped without building any event args.
            If (Not (Me.GetVendorByCountyCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to its callback, so this cast
                ' holds for calls routed through it. Any other object passed here would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go unchanged into the typed args. A
                ' handler must therefore check Error and Cancelled itself, and UserState is
                ' whatever the caller gave the Async overload.
                RaiseEvent GetVendorByCountyCompleted(Me, New GetVendorByCountyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsByCountyListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorsByCountyListItems(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String) As String
            ' Blocking call. Invoke finds the operation by this name string, so it must match the
            ' name of the method carrying the SoapDocumentMethod attribute. The array items are
            ' matched to that method's parameters by position, so their order must follow the
            ' signature. With Wrapped and Literal, the three values become child elements of one
            ' GetVendorsByCountyListItems element in the request namespace. A SOAP fault surfaces
            ' here as a SoapException.
            Dim results() As Object = Me.Invoke("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear})
            ' The wrapped response carries a single return value, which Invoke places at index 0.
            ' CType converts it to String; a Nothing value stays Nothing rather than becoming an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorsByCountyListItems(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking the caller. The callback runs when the call
            ' ends, and asyncState is available from the returned IAsyncResult's AsyncState. That
            ' IAsyncResult must later be passed to EndGetVendorsByCountyListItems.
            Return Me.BeginInvoke("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorsByCountyListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error raised during it. Failures of a Begin call therefore appear here, not inside
            ' the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same single-element reply shape as the blocking call, so index 0 holds the returned
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsByCountyListItemsAsync(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String)
            ' Passes Nothing as userState. The Completed event then carries Nothing in UserState,
            ' so a handler cannot use it to tell this request apart from others of the same
            ' operation.
            Me.GetVendorsByCountyListItemsAsync(countyCd, vendorId, fiscalYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorsByCountyListItemsAsync(ByVal countyCd As String, ByVal vendorId As String, ByVal fiscalYear As String, ByVal userState As Object)
            ' The callback delegate field is assigned on the first Async call and reused
            ' afterwards. The check keeps every later call from allocating a fresh delegate, and
            ' all requests of this operation share one handler.
            If (Me.GetVendorsByCountyListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorsByCountyListItemsOperationCompleted = AddressOf Me.OnGetVendorsByCountyListItemsOperationCompleted
            End If
            ' InvokeAsync returns at once. On completion, the base class posts the callback
            ' through the synchronization context that was current at this call, so in a UI
            ' application the Completed event arrives on the calling thread. The same userState is
            ' the token HttpWebClientProtocol.CancelAsync accepts to cancel this request.
            Me.InvokeAsync("GetVendorsByCountyListItems", New Object() {countyCd, vendorId, fiscalYear}, Me.GetVendorsByCountyListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetVendorsByCountyListItems, reached only through the callback
        ''' field set up in the Async overload above.
        ''' </summary>
        Private Sub OnGetVendorsByCountyListItemsOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing is subscribed to
            ' GetVendorsByCountyListItemsCompleted.
            If (Not (Me.GetVendorsByCountyListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The base class has already captured Error and Cancelled, so a failed call still
                ' raises the event rather than throwing. For example, an unreachable server yields
                ' a non-Nothing Error here.
                RaiseEvent GetVendorsByCountyListItemsCompleted(Me, New GetVendorsByCountyListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRoutineMonitoringReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRoutineMonitoringReportListItems(ByVal percentage As Integer) As String
            ' The Integer is boxed into the argument array and sent as an xs:int. The client
            ' checks no range, so a value such as -5 or 250 is sent exactly as given.
            Dim results() As Object = Me.Invoke("GetRoutineMonitoringReportListItems", New Object() {percentage})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRoutineMonitoringReportListItems(ByVal percentage As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form that reuses the same operation name. Invoke and BeginInvoke
            ' therefore share one SOAP mapping for this operation.
            Return Me.BeginInvoke("GetRoutineMonitoringReportListItems", New Object() {percentage}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRoutineMonitoringReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetRoutineMonitoringReportListItems.
            ' Any exception the call raised is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRoutineMonitoringReportListItemsAsync(ByVal percentage As Integer)
            ' Forwards to the userState overload with Nothing.
            Me.GetRoutineMonitoringReportListItemsAsync(percentage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRoutineMonitoringReportListItemsAsync(ByVal percentage As Integer, ByVal userState As Object)
            ' Lazily binds the shared completion callback for this operation on first use.
            If (Me.GetRoutineMonitoringReportListItemsOperationCompleted Is Nothing) Then
                Me.GetRoutineMonitoringReportListItemsOperationCompleted = AddressOf Me.OnGetRoutineMonitoringReportListItemsOperationCompleted
            End If
            ' The percentage is boxed into a one-element array, the only parameter of the remote
            ' operation.
            Me.InvokeAsync("GetRoutineMonitoringReportListItems", New Object() {percentage}, Me.GetRoutineMonitoringReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler InvokeAsync calls when a GetRoutineMonitoringReportListItems request ends. The
        ''' pattern matches the other completion handlers.
        ''' </summary>
        Private Sub OnGetRoutineMonitoringReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRoutineMonitoringReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the raw Results array, so reading the result is
                ' left to GetRoutineMonitoringReportListItemsCompletedEventArgs.
                RaiseEvent GetRoutineMonitoringReportListItemsCompleted(Me, New GetRoutineMonitoringReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateVendors(ByVal corporateParentId As String) As String
            ' corporateParentId is the only argument and is passed as a String.
            Dim results() As Object = Me.Invoke("GetCorporateVendors", New Object() {corporateParentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCorporateVendors(ByVal corporateParentId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. Call EndGetCorporateVendors with the returned handle, either in the
            ' callback or later.
            Return Me.BeginInvoke("GetCorporateVendors", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCorporateVendors(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin call finishes, then returns the string at index 0 or
            ' rethrows the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCorporateVendorsAsync(ByVal corporateParentId As String)
            ' Forwards with a Nothing userState, so this request cannot be cancelled individually
            ' by token.
            Me.GetCorporateVendorsAsync(corporateParentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCorporateVendorsAsync(ByVal corporateParentId As String, ByVal userState As Object)
            ' First Async call for GetCorporateVendors binds the callback field. Later calls reuse
            ' it.
            If (Me.GetCorporateVendorsOperationCompleted Is Nothing) Then
                Me.GetCorporateVendorsOperationCompleted = AddressOf Me.OnGetCorporateVendorsOperationCompleted
            End If
            ' The request runs in the background, and its outcome reaches callers only through
            ' GetCorporateVendorsCompleted.
            Me.InvokeAsync("GetCorporateVendors", New Object() {corporateParentId}, Me.GetCorporateVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion args into GetCorporateVendorsCompletedEventArgs when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetCorporateVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateVendorsCompleted(Me, New GetCorporateVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String) As String
            ' The four values are sent in signature order: the Date as an xs:dateTime, then the
            ' Integer, the Boolean and the XML text. complianceBuyXml is a String, so
            ' XmlSerializer escapes its markup rather than nesting it as elements; for example,
            ' '<' becomes '&lt;' on the wire. The server receives the text, not parsed XML.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml})
            ' The reply string sits at index 0, the same shape as the other operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveComplianceBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-item argument array as the blocking call. Its order must stay
            ' identical, because BeginInvoke maps the items to parameters by position.
            Return Me.BeginInvoke("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveComplianceBuyFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault from the save. Because the fault only surfaces in this End
            ' call, a caller that never calls it will not see the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String)
            ' Convenience overload that adds a Nothing userState and delegates.
            Me.SaveComplianceBuyFollowupAsync(startDate, parentId, isEvent, complianceBuyXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyXml As String, ByVal userState As Object)
            ' Binds the completion callback once per proxy instance for SaveComplianceBuyFollowup.
            If (Me.SaveComplianceBuyFollowupOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyFollowupOperationCompleted = AddressOf Me.OnSaveComplianceBuyFollowupOperationCompleted
            End If
            ' Passes the callback field by reference, so every pending save on this proxy
            ' completes through OnSaveComplianceBuyFollowupOperationCompleted.
            Me.InvokeAsync("SaveComplianceBuyFollowup", New Object() {startDate, parentId, isEvent, complianceBuyXml}, Me.SaveComplianceBuyFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous save.
        ''' </summary>
        Private Sub OnSaveComplianceBuyFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveComplianceBuyFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error from a failed save is passed along, not thrown, so handlers must
                ' inspect it before reading the result.
                RaiseEvent SaveComplianceBuyFollowupCompleted(Me, New SaveComplianceBuyFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VoidComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function VoidComplianceBuy(ByVal stateWicId As String, ByVal userId As String) As String
            ' stateWicId and userId are sent as two strings in this order. Swapping them would
            ' still serialize but would bind the wrong elements on the service.
            Dim results() As Object = Me.Invoke("VoidComplianceBuy", New Object() {stateWicId, userId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVoidComplianceBuy(ByVal stateWicId As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of VoidComplianceBuy. asyncState rides along unchanged to the
            ' IAsyncResult.
            Return Me.BeginInvoke("VoidComplianceBuy", New Object() {stateWicId, userId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVoidComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of the matching Begin call, or its exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VoidComplianceBuyAsync(ByVal stateWicId As String, ByVal userId As String)
            ' Adds a Nothing userState and delegates to the full overload.
            Me.VoidComplianceBuyAsync(stateWicId, userId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VoidComplianceBuyAsync(ByVal stateWicId As String, ByVal userId As String, ByVal userState As Object)
            ' Assigns the delegate on first use for VoidComplianceBuy.
            If (Me.VoidComplianceBuyOperationCompleted Is Nothing) Then
                Me.VoidComplianceBuyOperationCompleted = AddressOf Me.OnVoidComplianceBuyOperationCompleted
            End If
            ' Starts the void request without blocking. The outcome arrives as
            ' VoidComplianceBuyCompleted.
            Me.InvokeAsync("VoidComplianceBuy", New Object() {stateWicId, userId}, Me.VoidComplianceBuyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync when a void request ends.
        ''' </summary>
        Private Sub OnVoidComplianceBuyOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoidComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four base completion values in the VoidComplianceBuy-specific args.
                RaiseEvent VoidComplianceBuyCompleted(Me, New VoidComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasUnvoidedChecks", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function HasUnvoidedChecks(ByVal stateWicId As String) As String
            ' The reply is read as a String, not a Boolean, so callers must interpret the returned
            ' text themselves.
            Dim results() As Object = Me.Invoke("HasUnvoidedChecks", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginHasUnvoidedChecks(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the single stateWicId argument.
            Return Me.BeginInvoke("HasUnvoidedChecks", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasUnvoidedChecks(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the text reply at index 0 once the matching Begin call ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasUnvoidedChecksAsync(ByVal stateWicId As String)
            ' Delegates with a Nothing userState.
            Me.HasUnvoidedChecksAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasUnvoidedChecksAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Binds the shared HasUnvoidedChecks completion callback on first use.
            If (Me.HasUnvoidedChecksOperationCompleted Is Nothing) Then
                Me.HasUnvoidedChecksOperationCompleted = AddressOf Me.OnHasUnvoidedChecksOperationCompleted
            End If
            ' Starts the check in the background. The result arrives as
            ' HasUnvoidedChecksCompleted.
            Me.InvokeAsync("HasUnvoidedChecks", New Object() {stateWicId}, Me.HasUnvoidedChecksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for HasUnvoidedChecks, cast and raised the same way as the others.
        ''' </summary>
        Private Sub OnHasUnvoidedChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasUnvoidedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results through untouched, so the string is still at index 0 for the
                ' typed args.
                RaiseEvent HasUnvoidedChecksCompleted(Me, New HasUnvoidedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorRankingInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorRankingInfo(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer) As String
            ' month and year travel as separate Integers, and nothing on the client ties them to a
            ' real date. For example, month 13 with year 2 is sent unchanged.
            Dim results() As Object = Me.Invoke("GetVendorRankingInfo", New Object() {peerGroupId, month, year})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorRankingInfo(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form carrying the same three Integers in the same order.
            Return Me.BeginInvoke("GetVendorRankingInfo", New Object() {peerGroupId, month, year}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorRankingInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the Begin call ends, then yields its string or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorRankingInfoAsync(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer)
            ' Delegates with a Nothing userState.
            Me.GetVendorRankingInfoAsync(peerGroupId, month, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorRankingInfoAsync(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' First use binds the GetVendorRankingInfo completion callback.
            If (Me.GetVendorRankingInfoOperationCompleted Is Nothing) Then
                Me.GetVendorRankingInfoOperationCompleted = AddressOf Me.OnGetVendorRankingInfoOperationCompleted
            End If
            ' The three Integers are boxed into the array in signature order, as the blocking call
            ' does.
            Me.InvokeAsync("GetVendorRankingInfo", New Object() {peerGroupId, month, year}, Me.GetVendorRankingInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetVendorRankingInfo.
        ''' </summary>
        Private Sub OnGetVendorRankingInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorRankingInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event only for subscribed handlers. The earlier check already
                ' ruled out a Nothing backing delegate.
                RaiseEvent GetVendorRankingInfoCompleted(Me, New GetVendorRankingInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadVendorRankingOfChecksRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadVendorRankingOfChecksRedeemed(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char) As String
            ' allPeerGroup is a Char, which XmlSerializer writes as its numeric character code.
            ' For example, 'Y' travels as 89, so the service must read it the same way. The other
            ' three values are plain Integers.
            Dim results() As Object = Me.Invoke("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadVendorRankingOfChecksRedeemed(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. The Char argument is boxed with the others and serialized the same way.
            Return Me.BeginInvoke("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadVendorRankingOfChecksRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginLoadVendorRankingOfChecksRedeemed and returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadVendorRankingOfChecksRedeemedAsync(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char)
            ' Delegates with a Nothing userState.
            Me.LoadVendorRankingOfChecksRedeemedAsync(peerGroupID, SelectedMonth, SelectedYear, allPeerGroup, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadVendorRankingOfChecksRedeemedAsync(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char, ByVal userState As Object)
            ' Binds the completion callback for this operation once per proxy instance.
            If (Me.LoadVendorRankingOfChecksRedeemedOperationCompleted Is Nothing) Then
                Me.LoadVendorRankingOfChecksRedeemedOperationCompleted = AddressOf Me.OnLoadVendorRankingOfChecksRedeemedOperationCompleted
            End If
            ' The four-item array keeps signature order, so the Char stays the last element.
            Me.InvokeAsync("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup}, Me.LoadVendorRankingOfChecksRedeemedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoadVendorRankingOfChecksRedeemed.
        ''' </summary>
        Private Sub OnLoadVendorRankingOfChecksRedeemedOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadVendorRankingOfChecksRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base outcome in the operation-specific args before raising the event.
                RaiseEvent LoadVendorRankingOfChecksRedeemedCompleted(Me, New LoadVendorRankingOfChecksRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighCostVendorSummaryByVendorRepo"& _ 
            "rtData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighCostVendorSummaryByVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' XmlSerializer writes invokedFrom by its enum member name (or its XmlEnum name), not
            ' its numeric value. Renaming a member therefore changes what the service receives.
            ' The month and year follow as Integers.
            Dim results() As Object = Me.Invoke("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighCostVendorSummaryByVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same enum, month and year.
            Return Me.BeginInvoke("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighCostVendorSummaryByVendorReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the report string from the matching Begin call, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Delegates with a Nothing userState.
            Me.GetHighCostVendorSummaryByVendorReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Binds the completion callback for this report operation on first use.
            If (Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted Is Nothing) Then
                Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted = AddressOf Me.OnGetHighCostVendorSummaryByVendorReportDataOperationCompleted
            End If
            ' Starts the report request in the background. The result arrives through
            ' GetHighCostVendorSummaryByVendorReportDataCompleted.
            Me.InvokeAsync("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the high-cost summary report.
        ''' </summary>
        Private Sub OnGetHighCostVendorSummaryByVendorReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighCostVendorSummaryByVendorReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying Results, Error, Cancelled and UserState.
                RaiseEvent GetHighCostVendorSummaryByVendorReportDataCompleted(Me, New GetHighCostVendorSummaryByVendorReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodDistributionItemsPricesReportDa"& _ 
            "ta", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodDistributionItemsPricesReportData() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has zero elements.
            ' The request wrapper is therefore sent empty, matching an operation with no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItemsPricesReportData", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodDistributionItemsPricesReportData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. The empty argument array still has to be supplied, and only the callback
            ' and asyncState vary.
            Return Me.BeginInvoke("GetFoodDistributionItemsPricesReportData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodDistributionItemsPricesReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the report text at index 0 once the matching Begin call ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodDistributionItemsPricesReportDataAsync()
            ' Forwards to the overload that takes a userState, passing Nothing as that state.
            Me.GetFoodDistributionItemsPricesReportDataAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
