' Client-side SOAP calls for a set of remote vendor operations: saving occurrences, prices, price
' lists, reinstatements and waiting-list entries, reading clinic associations, agencies, price
' lists and reinstatement records, and issuing a stamp. Every operation except IssueVendorStamp
' comes in three calling styles: a blocking call through Invoke, a Begin/End pair over BeginInvoke
' and EndInvoke, and an event-based Async pair over InvokeAsync. In the event-based style, a
' per-operation callback field is filled on first use and reused afterwards. Its completion
' handler wraps the outcome in that operation's event-args type and raises the matching Completed
' event. In every style, the object array handed to the library must list the values in the same
' order as the parameters of the attributed method. Option Strict Off lets the CType casts on
' reply values, and callers of the Object-typed SaveNewPriceList result, rely on run-time
' conversion.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOccurence", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function SaveOccurence(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean) As String
            ' Invoke serializes the four values into a wrapped literal SOAP request, blocks until
            ' the reply arrives, and returns the reply values as an array whose element 0 is the
            ' return value. A SOAP fault or transport failure is thrown from here rather than
            ' returned. The values are matched to the parameters of this method by position, so
            ' reordering the array without reordering the signature would send the wrong values.
            Dim results() As Object = Me.Invoke("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent})
            ' CType converts element 0 to String at run time; a reply that carries no return value
            ' comes back as Nothing rather than an empty string.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOccurence(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The returned
            ' IAsyncResult must later go to EndSaveOccurence on this same proxy instance, and
            ' callback, when given, runs once the reply is in.
            Return Me.BeginInvoke("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOccurence(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running, then yields the reply values or
            ' rethrows the failure the call met, so errors from BeginSaveOccurence only surface
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOccurenceAsync(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean)
            ' Passing Nothing as userState means the call cannot later be picked out by a state
            ' object, and the completed event reports UserState as Nothing.
            Me.SaveOccurenceAsync(sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOccurenceAsync(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal userState As Object)
            ' The delegate is built on the first Async call and kept in the field, so every later
            ' SaveOccurenceAsync call on this instance reuses it.
            If (Me.SaveOccurenceOperationCompleted Is Nothing) Then
                Me.SaveOccurenceOperationCompleted = AddressOf Me.OnSaveOccurenceOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the callback is posted through the
            ' synchronization context captured at this point, so under a UI context the completion
            ' handler runs on the UI thread. A userState other than Nothing must differ from that
            ' of every call still pending on this proxy.
            Me.InvokeAsync("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent}, Me.SaveOccurenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for both SaveOccurenceAsync overloads. It converts the library's
        ''' generic completion data into the operation's own event-args type, passing the reply
        ''' values, error, cancelled flag and user state through unchanged.
        ''' </summary>
        Private Sub OnSaveOccurenceOperationCompleted(ByVal arg As Object)
            ' SaveOccurenceCompletedEvent is the hidden backing field Visual Basic creates for the
            ' SaveOccurenceCompleted event. It is Nothing while no handler is attached, and in
            ' that case the outcome, including any error, is dropped without notice.
            If (Not (Me.SaveOccurenceCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed as the whole reply array rather than just element 0.
                RaiseEvent SaveOccurenceCompleted(Me, New SaveOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorClinicAssociation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetVendorClinicAssociation(ByVal vendorId As String) As String
            ' The vendor ID travels as a string, so a caller holding a numeric ID must convert it
            ' first. The reply is a single string that is returned without parsing.
            Dim results() As Object = Me.Invoke("GetVendorClinicAssociation", New Object() {vendorId})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorClinicAssociation(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GetVendorClinicAssociation, but non-blocking; pair it with
            ' EndGetVendorClinicAssociation on this instance.
            Return Me.BeginInvoke("GetVendorClinicAssociation", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorClinicAssociation(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the started call, so exceptions appear here and not in
            ' BeginGetVendorClinicAssociation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorClinicAssociationAsync(ByVal vendorId As String)
            ' Convenience overload: the completed event will carry Nothing as its UserState.
            Me.GetVendorClinicAssociationAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorClinicAssociationAsync(ByVal vendorId As String, ByVal userState As Object)
            ' The callback field is filled once and then reused for every later
            ' GetVendorClinicAssociationAsync call.
            If (Me.GetVendorClinicAssociationOperationCompleted Is Nothing) Then
                Me.GetVendorClinicAssociationOperationCompleted = AddressOf Me.OnGetVendorClinicAssociationOperationCompleted
            End If
            ' The reply reaches GetVendorClinicAssociationCompleted handlers through
            ' OnGetVendorClinicAssociationOperationCompleted, not through a return value.
            Me.InvokeAsync("GetVendorClinicAssociation", New Object() {vendorId}, Me.GetVendorClinicAssociationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorClinicAssociationOperationCompleted(ByVal arg As Object)
            ' No attached handler means the reply is discarded.
            If (Not (Me.GetVendorClinicAssociationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorClinicAssociationCompleted(Me, New GetVendorClinicAssociationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetVendorPriceLists(ByVal vendorId As String) As String
            ' Returns the price lists for one vendor as a single string. GetVendorUpcPriceLists,
            ' by contrast, returns a DataSet for the same vendorId argument.
            Dim results() As Object = Me.Invoke("GetVendorPriceLists", New Object() {vendorId})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorPriceLists(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the only handle for collecting the reply through
            ' EndGetVendorPriceLists.
            Return Me.BeginInvoke("GetVendorPriceLists", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks if the call has not finished yet.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorPriceListsAsync(ByVal vendorId As String)
            ' Delegates to the two-argument overload with a Nothing state.
            Me.GetVendorPriceListsAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorPriceListsAsync(ByVal vendorId As String, ByVal userState As Object)
            ' Lazy setup of the shared completion delegate for this operation.
            If (Me.GetVendorPriceListsOperationCompleted Is Nothing) Then
                Me.GetVendorPriceListsOperationCompleted = AddressOf Me.OnGetVendorPriceListsOperationCompleted
            End If
            ' The result is delivered later through GetVendorPriceListsCompleted.
            Me.InvokeAsync("GetVendorPriceLists", New Object() {vendorId}, Me.GetVendorPriceListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorPriceListsOperationCompleted(ByVal arg As Object)
            ' With no handler attached to GetVendorPriceListsCompleted, the result is lost.
            If (Not (Me.GetVendorPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorPriceListsCompleted(Me, New GetVendorPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorUpcPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetVendorUpcPriceLists(ByVal vendorId As String) As System.Data.DataSet
            ' Unlike the string-returning calls, this reply is read back into a DataSet, so the
            ' response carries its schema along with the rows.
            Dim results() As Object = Me.Invoke("GetVendorUpcPriceLists", New Object() {vendorId})
            ' A reply without a value yields Nothing here, not an empty DataSet, so callers should
            ' test for Nothing before reading tables.
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorUpcPriceLists(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; EndGetVendorUpcPriceLists returns the DataSet.
            Return Me.BeginInvoke("GetVendorUpcPriceLists", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorUpcPriceLists(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same DataSet cast as the blocking call, with the same Nothing case.
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorUpcPriceListsAsync(ByVal vendorId As String)
            ' The completed event for this overload reports a Nothing UserState.
            Me.GetVendorUpcPriceListsAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorUpcPriceListsAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorUpcPriceListsOperationCompleted Is Nothing) Then
                ' The delegate is created once per proxy instance.
                Me.GetVendorUpcPriceListsOperationCompleted = AddressOf Me.OnGetVendorUpcPriceListsOperationCompleted
            End If
            ' The DataSet reaches handlers through GetVendorUpcPriceListsCompletedEventArgs.
            Me.InvokeAsync("GetVendorUpcPriceLists", New Object() {vendorId}, Me.GetVendorUpcPriceListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorUpcPriceListsOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.GetVendorUpcPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorUpcPriceListsCompleted(Me, New GetVendorUpcPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorPrice", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function SaveVendorPrice(ByVal vendorPrice As String) As String
            ' The whole price record is sent as one string argument; its content is not checked
            ' here. The reply string is returned as received.
            Dim results() As Object = Me.Invoke("SaveVendorPrice", New Object() {vendorPrice})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorPrice(ByVal vendorPrice As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveVendorPrice.
            Return Me.BeginInvoke("SaveVendorPrice", New Object() {vendorPrice}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any failure of the save is rethrown at this point.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorPriceAsync(ByVal vendorPrice As String)
            ' Uses a Nothing state object.
            Me.SaveVendorPriceAsync(vendorPrice, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorPriceAsync(ByVal vendorPrice As String, ByVal userState As Object)
            ' First-use creation of the callback shared by later SaveVendorPriceAsync calls.
            If (Me.SaveVendorPriceOperationCompleted Is Nothing) Then
                Me.SaveVendorPriceOperationCompleted = AddressOf Me.OnSaveVendorPriceOperationCompleted
            End If
            ' InvokeAsync returns before the save finishes, so the caller must not treat the price
            ' as saved until SaveVendorPriceCompleted fires without an error.
            Me.InvokeAsync("SaveVendorPrice", New Object() {vendorPrice}, Me.SaveVendorPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorPriceOperationCompleted(ByVal arg As Object)
            ' A failed save goes unreported when nothing handles SaveVendorPriceCompleted.
            If (Not (Me.SaveVendorPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorPriceCompleted(Me, New SaveVendorPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveNewPriceList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function SaveNewPriceList(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date) As Object
            ' Of the five values, only previousPriceListDate is a Date, and as a value type it can
            ' never be Nothing. Assigning Nothing gives Date.MinValue, which is still sent.
            ' priceListDate, by contrast, travels as a string.
            Dim results() As Object = Me.Invoke("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate})
            ' Element 0 is returned as Object with no cast, so callers have to check its run-time
            ' type before using it.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNewPriceList(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array matches the blocking call's order: vendorId, priceListDate,
            ' staffMember, previousValuesUsed, previousPriceListDate.
            Return Me.BeginInvoke("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNewPriceList(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking form, this returns the raw element 0 with no conversion.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNewPriceListAsync(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date)
            ' Forwards the five values with a Nothing state object.
            Me.SaveNewPriceListAsync(vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNewPriceListAsync(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date, ByVal userState As Object)
            ' The completion delegate is set up once and reused.
            If (Me.SaveNewPriceListOperationCompleted Is Nothing) Then
                Me.SaveNewPriceListOperationCompleted = AddressOf Me.OnSaveNewPriceListOperationCompleted
            End If
            ' The Boolean and Date values are boxed into the Object array here, just as in the
            ' blocking call.
            Me.InvokeAsync("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate}, Me.SaveNewPriceListOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNewPriceListOperationCompleted(ByVal arg As Object)
            ' No handler, no notification of the outcome.
            If (Not (Me.SaveNewPriceListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNewPriceListCompleted(Me, New SaveNewPriceListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReinstate", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetReinstate(ByVal reinstateId As Integer) As String
            ' This is the only read call here keyed by an Integer; it is boxed into the argument
            ' array and sent as a number, while the vendor calls send string IDs.
            Dim results() As Object = Me.Invoke("GetReinstate", New Object() {reinstateId})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReinstate(ByVal reinstateId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetReinstate.
            Return Me.BeginInvoke("GetReinstate", New Object() {reinstateId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReinstate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reinstatement record is returned as the raw reply string.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReinstateAsync(ByVal reinstateId As Integer)
            ' The completed event will carry a Nothing UserState.
            Me.GetReinstateAsync(reinstateId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReinstateAsync(ByVal reinstateId As Integer, ByVal userState As Object)
            ' The callback field is created on first use.
            If (Me.GetReinstateOperationCompleted Is Nothing) Then
                Me.GetReinstateOperationCompleted = AddressOf Me.OnGetReinstateOperationCompleted
            End If
            ' The reinstateId value is boxed the same way as in the blocking call.
            Me.InvokeAsync("GetReinstate", New Object() {reinstateId}, Me.GetReinstateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReinstateOperationCompleted(ByVal arg As Object)
            ' The record is dropped when GetReinstateCompleted has no handler.
            If (Not (Me.GetReinstateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReinstateCompleted(Me, New GetReinstateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveReinstate", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveReinstate(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean) As String
            ' The values go in the order startDate, parentId, isEvent, reinstate,
            ' reinstateVendorStampAlso. SaveWaitingList and IssueVendorStamp share the same
            ' leading startDate, parentId and event-flag sequence, so a mix-up there would pass
            ' type checks silently.
            Dim results() As Object = Me.Invoke("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveReinstate(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; collect the reply with EndSaveReinstate.
            Return Me.BeginInvoke("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveReinstate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any failure of the started save is rethrown here.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveReinstateAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean)
            ' Forwards to the six-argument overload with Nothing as state.
            Me.SaveReinstateAsync(startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveReinstateAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean, ByVal userState As Object)
            ' The completion delegate is created once per instance.
            If (Me.SaveReinstateOperationCompleted Is Nothing) Then
                Me.SaveReinstateOperationCompleted = AddressOf Me.OnSaveReinstateOperationCompleted
            End If
            ' The Date and Boolean values are boxed into the array in the same order as in
            ' SaveReinstate.
            Me.InvokeAsync("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso}, Me.SaveReinstateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveReinstateOperationCompleted(ByVal arg As Object)
            ' Without a handler, neither the reply nor an error reaches the caller.
            If (Not (Me.SaveReinstateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReinstateCompleted(Me, New SaveReinstateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveWaitingList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveWaitingList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String) As String
            ' The vendor ID goes last here, after the startDate, parentId and isEvent values that
            ' SaveReinstate also uses. Because the ID is a string, an Integer passed by mistake is
            ' converted silently under Option Strict Off.
            Dim results() As Object = Me.Invoke("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveWaitingList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveWaitingList.
            Return Me.BeginInvoke("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string comes back only once the call has finished.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String)
            ' The state object is Nothing.
            Me.SaveWaitingListAsync(startDate, parentId, isEvent, vendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveWaitingListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String, ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.SaveWaitingListOperationCompleted Is Nothing) Then
                Me.SaveWaitingListOperationCompleted = AddressOf Me.OnSaveWaitingListOperationCompleted
            End If
            ' The result is delivered through SaveWaitingListCompleted.
            Me.InvokeAsync("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID}, Me.SaveWaitingListOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveWaitingListOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.SaveWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingListCompleted(Me, New SaveWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAgencies", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorAgencies(ByVal vendorId As String) As String
            ' Returns the vendor's agencies as one string, leaving any parsing to the caller.
            Dim results() As Object = Me.Invoke("GetVendorAgencies", New Object() {vendorId})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorAgencies(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetVendorAgencies.
            Return Me.BeginInvoke("GetVendorAgencies", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorAgencies(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure of the started call.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorAgenciesAsync(ByVal vendorId As String)
            ' Uses a Nothing state object.
            Me.GetVendorAgenciesAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorAgenciesAsync(ByVal vendorId As String, ByVal userState As Object)
            ' The completion delegate is created once and reused.
            If (Me.GetVendorAgenciesOperationCompleted Is Nothing) Then
                Me.GetVendorAgenciesOperationCompleted = AddressOf Me.OnGetVendorAgenciesOperationCompleted
            End If
            ' The reply reaches handlers through GetVendorAgenciesCompleted.
            Me.InvokeAsync("GetVendorAgencies", New Object() {vendorId}, Me.GetVendorAgenciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorAgenciesOperationCompleted(ByVal arg As Object)
            ' No handler means the agency list is dropped.
            If (Not (Me.GetVendorAgenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorAgenciesCompleted(Me, New GetVendorAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IssueVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function IssueVendorStamp(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String) As String
            ' This call has only the blocking form, so it holds the calling thread until the reply
            ' arrives or a fault is thrown. The stamp payload and new vendor ID come after the
            ' shared startDate, parentId and event-flag values.
            Dim results() As Object = Me.Invoke("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId})
            ' The reply string is returned as received; Nothing means the reply carried no value.
            Return CType(results(0), String)
        End Function
        
    End Class
    
End Namespace
