' Client-side SOAP calls to the vendor web service for cost-containment food items and decisions,
' cost-containment summaries, vendor data and edits, vendor profiles, peer-group structure,
' certification, average payment and cost-neutrality reports. Each operation has up to four entry
' points that all end in the inherited SoapHttpClientProtocol machinery: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and two event-based Async overloads
' through InvokeAsync. The Async path caches one completion delegate per operation in a field, and
' the matching private handler turns the raw InvokeCompletedEventArgs into that operation's
' Completed event. The operation name string passed to the base methods must match the method
' carrying the SoapDocumentMethodAttribute, and argument arrays must follow that method's
' parameter order.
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
        
        '''<remarks/>
        Private Sub OnSaveCustomActivityOperationCompleted(ByVal arg As Object)
            ' Runs when an asynchronous SaveCustomActivity call finishes; the hidden
            ' SaveCustomActivityCompletedEvent field is Nothing when no handler is attached, and
            ' then the result is discarded.
            If (Not (Me.SaveCustomActivityCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' does not fail for callbacks it raised.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a fault from
                ' the server reaches subscribers through Error rather than as a thrown exception.
                RaiseEvent SaveCustomActivityCompleted(Me, New SaveCustomActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostContainmentFoodItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetCostContainmentFoodItems(ByVal VendorID As String, ByVal PeerGroupID As Integer) As System.Data.DataSet
            ' Invoke serializes the arguments as document/literal wrapped elements named after
            ' this method's parameters, so renaming VendorID or PeerGroupID changes the request
            ' elements; a SOAP fault surfaces here as a thrown exception.
            Dim results() As Object = Me.Invoke("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID})
            ' Element 0 of the result array is the return value; a DataSet-typed response
            ' deserializes to a DataSet, and an empty response gives Nothing rather than an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostContainmentFoodItems(ByVal VendorID As String, ByVal PeerGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the returned IAsyncResult must later be
            ' passed to EndGetCostContainmentFoodItems to get the DataSet.
            Return Me.BeginInvoke("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostContainmentFoodItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking call: element 0 holds the DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentFoodItemsAsync(ByVal VendorID As String, ByVal PeerGroupID As Integer)
            ' Convenience overload that passes a Nothing userState; only the userState overload
            ' does the work.
            Me.GetCostContainmentFoodItemsAsync(VendorID, PeerGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentFoodItemsAsync(ByVal VendorID As String, ByVal PeerGroupID As Integer, ByVal userState As Object)
            ' The completion delegate is created once on first use and reused by every later call
            ' on this instance.
            If (Me.GetCostContainmentFoodItemsOperationCompleted Is Nothing) Then
                ' Points the cached delegate at the private handler that raises
                ' GetCostContainmentFoodItemsCompleted.
                Me.GetCostContainmentFoodItemsOperationCompleted = AddressOf Me.OnGetCostContainmentFoodItemsOperationCompleted
            End If
            ' InvokeAsync returns at once; when the call ends it posts the delegate through the
            ' synchronization context captured at this point, so a caller on a UI thread gets the
            ' Completed event back on that thread. A non-Nothing userState must differ from that
            ' of any call still outstanding, or the base class throws.
            Me.InvokeAsync("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID}, Me.GetCostContainmentFoodItemsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetCostContainmentFoodItemsOperationCompleted(ByVal arg As Object)
            ' Completion handler for the event-based food-items call; with no subscriber the
            ' result is dropped.
            If (Not (Me.GetCostContainmentFoodItemsCompletedEvent) Is Nothing) Then
                ' The cast matches the argument type InvokeAsync always passes to the delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array in the operation's own event args type so
                ' subscribers get the DataSet together with Error, Cancelled and UserState.
                RaiseEvent GetCostContainmentFoodItemsCompleted(Me, New GetCostContainmentFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCostContainmentDecision", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function SaveCostContainmentDecision(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer) As String
            ' The seven arguments go into the array in declaration order, for example StartDate,
            ' ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage; Invoke pairs
            ' them by position with this method's parameters, so adding or reordering a parameter
            ' means changing every array for this operation.
            Dim results() As Object = Me.Invoke("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage})
            ' The service answers with a string, taken from element 0; an absent value arrives as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCostContainmentDecision(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the same seven values in the same order as the blocking
            ' call.
            Return Me.BeginInvoke("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCostContainmentDecision(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the asynchronous save and rethrows any server fault here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCostContainmentDecisionAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer)
            ' Forwards all seven values with a Nothing userState.
            Me.SaveCostContainmentDecisionAsync(StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCostContainmentDecisionAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate so repeated saves reuse one
            ' instance.
            If (Me.SaveCostContainmentDecisionOperationCompleted Is Nothing) Then
                ' Binds the delegate to the handler that raises
                ' SaveCostContainmentDecisionCompleted.
                Me.SaveCostContainmentDecisionOperationCompleted = AddressOf Me.OnSaveCostContainmentDecisionOperationCompleted
            End If
            ' Queues the save; the same seven-value order applies, and the result comes back only
            ' through the Completed event.
            Me.InvokeAsync("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage}, Me.SaveCostContainmentDecisionOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveCostContainmentDecisionOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens to SaveCostContainmentDecisionCompleted.
            If (Not (Me.SaveCostContainmentDecisionCompletedEvent) Is Nothing) Then
                ' Recovers the base-class completion data from the untyped callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply, any error, the cancel flag and the caller's userState on to
                ' subscribers.
                RaiseEvent SaveCostContainmentDecisionCompleted(Me, New SaveCostContainmentDecisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostContainmentSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetCostContainmentSummary(ByVal FollowupID As String) As System.Data.DataSet
            ' One string argument, sent as a FollowupID element in the wrapped request.
            Dim results() As Object = Me.Invoke("GetCostContainmentSummary", New Object() {FollowupID})
            ' The summary arrives as the DataSet in element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostContainmentSummary(ByVal FollowupID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the summary request; completion is reported to callback, with asyncState
            ' carried through.
            Return Me.BeginInvoke("GetCostContainmentSummary", New Object() {FollowupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostContainmentSummary(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the request ends and rethrows its failure, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the summary DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentSummaryAsync(ByVal FollowupID As String)
            ' Forwards with a Nothing userState.
            Me.GetCostContainmentSummaryAsync(FollowupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentSummaryAsync(ByVal FollowupID As String, ByVal userState As Object)
            ' The summary operation keeps its own completion delegate, separate from every other
            ' operation's.
            If (Me.GetCostContainmentSummaryOperationCompleted Is Nothing) Then
                ' Binds it to OnGetCostContainmentSummaryOperationCompleted.
                Me.GetCostContainmentSummaryOperationCompleted = AddressOf Me.OnGetCostContainmentSummaryOperationCompleted
            End If
            ' Queues the request; the outcome is delivered only through
            ' GetCostContainmentSummaryCompleted.
            Me.InvokeAsync("GetCostContainmentSummary", New Object() {FollowupID}, Me.GetCostContainmentSummaryOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetCostContainmentSummaryOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completed summary is not surfaced anywhere.
            If (Not (Me.GetCostContainmentSummaryCompletedEvent) Is Nothing) Then
                ' Casts the callback argument back to the completion data InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying the DataSet result, error, cancel flag and
                ' userState.
                RaiseEvent GetCostContainmentSummaryCompleted(Me, New GetCostContainmentSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorData() As System.Data.DataSet
            ' New Object(-1) {} has upper bound -1, that is zero elements, matching this
            ' parameterless operation; the request body holds only the wrapper element.
            Dim results() As Object = Me.Invoke("GetVendorData", New Object(-1) {})
            ' The vendor data comes back as the DataSet in element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' An empty argument array here too; only callback and asyncState vary.
            Return Me.BeginInvoke("GetVendorData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the call and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorDataAsync()
            ' With no arguments to forward, only the Nothing userState is passed on.
            Me.GetVendorDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorDataAsync(ByVal userState As Object)
            ' Creates the vendor-data completion delegate on the first asynchronous call only.
            If (Me.GetVendorDataOperationCompleted Is Nothing) Then
                ' Ties the delegate to OnGetVendorDataOperationCompleted.
                Me.GetVendorDataOperationCompleted = AddressOf Me.OnGetVendorDataOperationCompleted
            End If
            ' Queues the parameterless request with the cached delegate and the caller's
            ' userState.
            Me.InvokeAsync("GetVendorData", New Object(-1) {}, Me.GetVendorDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetVendorDataOperationCompleted(ByVal arg As Object)
            ' Raises nothing when GetVendorDataCompleted has no handlers.
            If (Not (Me.GetVendorDataCompletedEvent) Is Nothing) Then
                ' Gets back the base completion data from the untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the DataSet result and status to subscribers through the typed event args.
                RaiseEvent GetVendorDataCompleted(Me, New GetVendorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/EditVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Sub EditVendor(ByVal vendorXml As String)
            ' A Sub: the reply carries no value, so the result array is ignored, but a SOAP fault
            ' still throws; vendorXml is sent as one string element, so any markup in it is
            ' escaped as text, not embedded as XML.
            Me.Invoke("EditVendor", New Object() {vendorXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginEditVendor(ByVal vendorXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the edit without blocking; EndEditVendor must still be called to learn
            ' whether it failed.
            Return Me.BeginInvoke("EditVendor", New Object() {vendorXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEditVendor(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, but EndInvoke still waits for the call and rethrows its error,
            ' so skipping it hides failures.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EditVendorAsync(ByVal vendorXml As String)
            ' Forwards the XML with a Nothing userState.
            Me.EditVendorAsync(vendorXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EditVendorAsync(ByVal vendorXml As String, ByVal userState As Object)
            ' EditVendor has its own cached completion delegate, created on the first asynchronous
            ' edit.
            If (Me.EditVendorOperationCompleted Is Nothing) Then
                ' Points it at OnEditVendorOperationCompleted.
                Me.EditVendorOperationCompleted = AddressOf Me.OnEditVendorOperationCompleted
            End If
            ' Queues the edit; success or failure is known only when EditVendorCompleted fires.
            Me.InvokeAsync("EditVendor", New Object() {vendorXml}, Me.EditVendorOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnEditVendorOperationCompleted(ByVal arg As Object)
            ' With no subscriber the outcome of the edit, including any error, is lost.
            If (Not (Me.EditVendorCompletedEvent) Is Nothing) Then
                ' Casts the argument to the completion data InvokeAsync passes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Since the operation has no result, the plain AsyncCompletedEventArgs is used and
                ' the Results array is not forwarded.
                RaiseEvent EditVendorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetProfileOfVendorsData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetProfileOfVendorsData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' beginDate and endDate are sent as two dateTime elements; the proxy does not check
            ' that beginDate precedes endDate, so that rule, if any, lies with the service.
            Dim results() As Object = Me.Invoke("GetProfileOfVendorsData", New Object() {beginDate, endDate})
            ' Element 0 holds the vendor profile DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProfileOfVendorsData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two dates in the same order as the blocking call.
            Return Me.BeginInvoke("GetProfileOfVendorsData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProfileOfVendorsData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the profile request and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProfileOfVendorsDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Forwards both dates with a Nothing userState.
            Me.GetProfileOfVendorsDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProfileOfVendorsDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The profile operation creates its completion delegate once and reuses it.
            If (Me.GetProfileOfVendorsDataOperationCompleted Is Nothing) Then
                ' Binds it to OnGetProfileOfVendorsDataOperationCompleted.
                Me.GetProfileOfVendorsDataOperationCompleted = AddressOf Me.OnGetProfileOfVendorsDataOperationCompleted
            End If
            ' Queues the request; the DataSet arrives only through
            ' GetProfileOfVendorsDataCompleted.
            Me.InvokeAsync("GetProfileOfVendorsData", New Object() {beginDate, endDate}, Me.GetProfileOfVendorsDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetProfileOfVendorsDataOperationCompleted(ByVal arg As Object)
            ' No handler means the result is not raised.
            If (Not (Me.GetProfileOfVendorsDataCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the DataSet result and status.
                RaiseEvent GetProfileOfVendorsDataCompleted(Me, New GetProfileOfVendorsDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupStructureData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetPeerGroupStructureData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' The peer-group request takes the same date pair, sent in the order beginDate,
            ' endDate.
            Dim results() As Object = Me.Invoke("GetPeerGroupStructureData", New Object() {beginDate, endDate})
            ' Element 0 holds the peer-group structure DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerGroupStructureData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request; callback runs when it ends.
            Return Me.BeginInvoke("GetPeerGroupStructureData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerGroupStructureData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any failure of the asynchronous peer-group call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupStructureDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Forwards with a Nothing userState.
            Me.GetPeerGroupStructureDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupStructureDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Caches the peer-group completion delegate on the first asynchronous call.
            If (Me.GetPeerGroupStructureDataOperationCompleted Is Nothing) Then
                ' Binds it to OnGetPeerGroupStructureDataOperationCompleted.
                Me.GetPeerGroupStructureDataOperationCompleted = AddressOf Me.OnGetPeerGroupStructureDataOperationCompleted
            End If
            ' Queues the call with the two dates and the caller's userState.
            Me.InvokeAsync("GetPeerGroupStructureData", New Object() {beginDate, endDate}, Me.GetPeerGroupStructureDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetPeerGroupStructureDataOperationCompleted(ByVal arg As Object)
            ' Skips raising when GetPeerGroupStructureDataCompleted has no handlers.
            If (Not (Me.GetPeerGroupStructureDataCompletedEvent) Is Nothing) Then
                ' Casts back to the completion data from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results and status in the operation's typed event args.
                RaiseEvent GetPeerGroupStructureDataCompleted(Me, New GetPeerGroupStructureDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPathCostContainmentCertificationData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetPathCostContainmentCertificationData() As System.Data.DataSet
            ' Parameterless like GetVendorData: a zero-length argument array and only the wrapper
            ' element in the request.
            Dim results() As Object = Me.Invoke("GetPathCostContainmentCertificationData", New Object(-1) {})
            ' Element 0 holds the certification DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPathCostContainmentCertificationData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request asynchronously.
            Return Me.BeginInvoke("GetPathCostContainmentCertificationData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPathCostContainmentCertificationData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the call and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPathCostContainmentCertificationDataAsync()
            ' Only the Nothing userState is passed on.
            Me.GetPathCostContainmentCertificationDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPathCostContainmentCertificationDataAsync(ByVal userState As Object)
            ' Creates the certification completion delegate once per instance.
            If (Me.GetPathCostContainmentCertificationDataOperationCompleted Is Nothing) Then
                ' Binds it to OnGetPathCostContainmentCertificationDataOperationCompleted.
                Me.GetPathCostContainmentCertificationDataOperationCompleted = AddressOf Me.OnGetPathCostContainmentCertificationDataOperationCompleted
            End If
            ' Queues the empty-argument request; the result arrives through
            ' GetPathCostContainmentCertificationDataCompleted.
            Me.InvokeAsync("GetPathCostContainmentCertificationData", New Object(-1) {}, Me.GetPathCostContainmentCertificationDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetPathCostContainmentCertificationDataOperationCompleted(ByVal arg As Object)
            ' Does nothing when the event has no subscriber.
            If (Not (Me.GetPathCostContainmentCertificationDataCompletedEvent) Is Nothing) Then
                ' Recovers the base completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the certification DataSet and status.
                RaiseEvent GetPathCostContainmentCertificationDataCompleted(Me, New GetPathCostContainmentCertificationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAvgPaymenttoVendorData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetAvgPaymenttoVendorData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' The average-payment request takes the same beginDate, endDate pair as the other
            ' date-range reports.
            Dim results() As Object = Me.Invoke("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate})
            ' Element 0 holds the average-payment DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPaymenttoVendorData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request; asyncState is returned unchanged to callback.
            Return Me.BeginInvoke("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPaymenttoVendorData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the result and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAvgPaymenttoVendorDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Forwards both dates with a Nothing userState.
            Me.GetAvgPaymenttoVendorDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAvgPaymenttoVendorDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Caches the average-payment completion delegate on first use.
            If (Me.GetAvgPaymenttoVendorDataOperationCompleted Is Nothing) Then
                ' Binds it to OnGetAvgPaymenttoVendorDataOperationCompleted.
                Me.GetAvgPaymenttoVendorDataOperationCompleted = AddressOf Me.OnGetAvgPaymenttoVendorDataOperationCompleted
            End If
            ' Queues the request; its outcome arrives through GetAvgPaymenttoVendorDataCompleted.
            Me.InvokeAsync("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate}, Me.GetAvgPaymenttoVendorDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetAvgPaymenttoVendorDataOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.GetAvgPaymenttoVendorDataCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the InvokeAsync completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the DataSet result and status on through the typed event args.
                RaiseEvent GetAvgPaymenttoVendorDataCompleted(Me, New GetAvgPaymenttoVendorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostNeutralityReportDetailData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetCostNeutralityReportDetailData(ByVal beginDate As Date, ByVal endDate As Date, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
                    ByVal minFoodInstruments As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
                    ByVal maxFoodInstruments As System.Nullable(Of Integer)) As System.Data.DataSet
            ' The two Nullable counts are boxed into the array; with IsNullable set, a count left
            ' as Nothing is still sent as an element marked xsi:nil rather than left out, so for
            ' example a min of 2 with no max sends 2 and a nil max element.
            Dim results() As Object = Me.Invoke("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments})
            ' Element 0 holds the cost-neutrality detail DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostNeutralityReportDetailData(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the same four values in the same order; the XmlElement
            ' attributes on the blocking method's parameters govern how Nothing counts are encoded
            ' here too.
            Return Me.BeginInvoke("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostNeutralityReportDetailData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the detail request and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostNeutralityReportDetailDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer))
            ' Forwards the dates and both optional counts with a Nothing userState.
            Me.GetCostNeutralityReportDetailDataAsync(beginDate, endDate, minFoodInstruments, maxFoodInstruments, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostNeutralityReportDetailDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer), ByVal userState As Object)
            ' Creates the cost-neutrality completion delegate on the first asynchronous call.
            If (Me.GetCostNeutralityReportDetailDataOperationCompleted Is Nothing) Then
                ' Binds it to OnGetCostNeutralityReportDetailDataOperationCompleted.
                Me.GetCostNeutralityReportDetailDataOperationCompleted = AddressOf Me.OnGetCostNeutralityReportDetailDataOperationCompleted
            End If
            ' Queues the four-value request; Nothing counts travel as nil elements just as in the
            ' blocking call.
            Me.InvokeAsync("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments}, Me.GetCostNeutralityReportDetailDataOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnGetCostNeutralityReportDetailDataOperationCompleted(ByVal arg As Object)
            ' Skips raising when GetCostNeutralityReportDetailDataCompleted has no handlers.
            If (Not (Me.GetCostNeutralityReportDetailDataCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the detail DataSet, error, cancel flag and
                ' userState.
                RaiseEvent GetCostNeutralityReportDetailDataCompleted(Me, New GetCostNeutralityReportDetailDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
