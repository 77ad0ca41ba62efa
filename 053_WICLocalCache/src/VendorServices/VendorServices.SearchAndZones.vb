' Client-side proxy methods that send SOAP requests to the VendorServices web service through the
' base SoapHttpClientProtocol, covering vendor search, vendor zone lookup, saving and deletion,
' mail-merge field checks and price list queries. Most operations come in three forms that share
' one wire format: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and an event-based XxxAsync method. The event-based form passes InvokeAsync a
' completion delegate kept in a per-operation field, and that delegate's On...Completed handler
' raises the matching XxxCompleted event. Every form passes the operation name as a string, and
' the base class uses it to find the blocking method and its SoapDocumentMethod attribute, which
' supplies the action and namespaces. Renaming a blocking method without changing these strings
' therefore breaks all of its variants.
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
        ''' Completion callback that InvokeAsync runs once the SetVendorOnlineApplicationParameters
        ''' request has finished. Its arg is the InvokeCompletedEventArgs built by the base class,
        ''' holding the results array, any error, the cancellation flag and the caller's user state.
        ''' </summary>
        Private Sub OnSetVendorOnlineApplicationParametersOperationCompleted(ByVal arg As Object)
            ' SetVendorOnlineApplicationParametersCompletedEvent is the delegate behind the event.
            ' When nobody has subscribed, the cast and the construction of the event arguments are
            ' skipped.
            If (Not (Me.SetVendorOnlineApplicationParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values pass through unchanged, so a handler has to check Error and
                ' Cancelled before it relies on any result.
                RaiseEvent SetVendorOnlineApplicationParametersCompleted(Me, New SetVendorOnlineApplicationParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/Search", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function Search(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object) As String
            ' The array must list the arguments in the declared parameter order, because the base
            ' class matches them by position to the parameters of Search when it writes the
            ' wrapped request element. Reordering or inserting a parameter without updating this
            ' array would put values under the wrong element names. A SOAP fault or a transport
            ' failure surfaces here as an exception thrown by Invoke.
            Dim results() As Object = Me.Invoke("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns})
            ' Element 0 of the results array holds the operation's return value. If the response
            ' has no value, the element is Nothing and CType leaves it Nothing, so callers should
            ' not assume an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearch(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The IAsyncResult returned here must later
            ' be passed to EndSearch to get the string, and callback, when it is not Nothing, is
            ' called as soon as the response arrives.
            Return Me.BeginInvoke("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearch(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running, and it rethrows any fault or transport
            ' error from the background call. Errors from a BeginSearch request therefore appear
            ' at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the result the same way as the blocking Search, so a missing value again
            ' comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object)
            ' Convenience overload that passes Nothing as user state. The result reaches the
            ' caller only through the SearchCompleted event, never as a return value.
            Me.SearchAsync(pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object, ByVal userState As Object)
            ' The completion delegate is created on first use and stored in
            ' SearchOperationCompleted. Every later SearchAsync call reuses that same
            ' SendOrPostCallback instead of allocating a new one.
            If (Me.SearchOperationCompleted Is Nothing) Then
                Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so
            ' OnSearchOperationCompleted, and through it every SearchCompleted handler, runs on
            ' that context, for example a forms UI thread. userState identifies the call; the base
            ' class rejects a userState that is already in use by a call still in progress, so
            ' overlapping calls each need their own state object or Nothing.
            Me.InvokeAsync("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns}, Me.SearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the finished Search call. arg is the InvokeCompletedEventArgs that the base class
        ''' passes to the delegate registered in SearchAsync.
        ''' </summary>
        Private Sub OnSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed to SearchCompletedEventArgs as it is, together with
                ' Error, Cancelled and UserState, so a handler can tell concurrent searches apart
                ' by UserState.
                RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorsWithZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllVendorsWithZones(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer) As String
            ' Both Integer arguments are boxed into the array and always written to the request.
            ' Unlike the String parameters of Search, they cannot be sent as Nothing, so a caller
            ' always sends a concrete number for excludingZoneId.
            Dim results() As Object = Me.Invoke("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId})
            ' Element 0 holds the returned string, or Nothing when the response carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllVendorsWithZones(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetAllVendorsWithZones. The same two values in the same order
            ' must reach the service as in the blocking call.
            Return Me.BeginInvoke("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllVendorsWithZones(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call completes and rethrows any error that occurred during it.
            ' EndGetAllVendorsWithZones must be given the IAsyncResult returned by
            ' BeginGetAllVendorsWithZones.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorsWithZonesAsync(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer)
            ' Passes Nothing as user state, which is fine when only one such call is in progress
            ' at a time.
            Me.GetAllVendorsWithZonesAsync(corporateParentId, excludingZoneId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorsWithZonesAsync(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer, ByVal userState As Object)
            ' Creates the completion delegate once and caches it in
            ' GetAllVendorsWithZonesOperationCompleted for reuse on later calls.
            If (Me.GetAllVendorsWithZonesOperationCompleted Is Nothing) Then
                Me.GetAllVendorsWithZonesOperationCompleted = AddressOf Me.OnGetAllVendorsWithZonesOperationCompleted
            End If
            ' The result arrives later through the GetAllVendorsWithZonesCompleted event, on the
            ' synchronization context that was current when this call was made.
            Me.InvokeAsync("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId}, Me.GetAllVendorsWithZonesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetAllVendorsWithZonesAsync; arg carries the outcome of the
        ''' finished call.
        ''' </summary>
        Private Sub OnGetAllVendorsWithZonesOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when no handler is attached to
            ' GetAllVendorsWithZonesCompleted.
            If (Not (Me.GetAllVendorsWithZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array, any error, the cancellation flag and the user state
                ' to subscribers.
                RaiseEvent GetAllVendorsWithZonesCompleted(Me, New GetAllVendorsWithZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSelectedVendorWithZone", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSelectedVendorWithZone(ByVal zoneId As Integer) As String
            ' Sends a single zone id. The Integer is always serialized, so the request cannot
            ' leave it out.
            Dim results() As Object = Me.Invoke("GetSelectedVendorWithZone", New Object() {zoneId})
            ' Element 0 of the results array holds the string return value, or Nothing when the
            ' response has none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSelectedVendorWithZone(ByVal zoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetSelectedVendorWithZone in the background. The caller then calls
            ' EndGetSelectedVendorWithZone, either inside callback or after waiting on the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("GetSelectedVendorWithZone", New Object() {zoneId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSelectedVendorWithZone(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the background request is rethrown here rather than being lost.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSelectedVendorWithZoneAsync(ByVal zoneId As Integer)
            ' Overload without user state, delegating to the two-argument form below.
            Me.GetSelectedVendorWithZoneAsync(zoneId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSelectedVendorWithZoneAsync(ByVal zoneId As Integer, ByVal userState As Object)
            ' One delegate per proxy instance, created lazily and stored in
            ' GetSelectedVendorWithZoneOperationCompleted.
            If (Me.GetSelectedVendorWithZoneOperationCompleted Is Nothing) Then
                Me.GetSelectedVendorWithZoneOperationCompleted = AddressOf Me.OnGetSelectedVendorWithZoneOperationCompleted
            End If
            ' Completion is reported only through GetSelectedVendorWithZoneCompleted, so the
            ' caller must subscribe before calling to be sure of seeing the result.
            Me.InvokeAsync("GetSelectedVendorWithZone", New Object() {zoneId}, Me.GetSelectedVendorWithZoneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completed GetSelectedVendorWithZone call to the event.
        ''' </summary>
        Private Sub OnGetSelectedVendorWithZoneOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSelectedVendorWithZoneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results array together with the error, cancellation and
                ' state values for subscribers.
                RaiseEvent GetSelectedVendorWithZoneCompleted(Me, New GetSelectedVendorWithZoneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorZones(ByVal ds As System.Data.DataSet) As String
            ' The DataSet is written into the request through its own XML serialization, which
            ' sends the schema together with a diffgram. Row states such as Added, Modified and
            ' Deleted therefore reach the service, and calling AcceptChanges on ds before this
            ' call would send every row as unchanged. A Nothing ds is passed through as it is.
            Dim results() As Object = Me.Invoke("SaveVendorZones", New Object() {ds})
            ' SaveVendorZones returns a string, taken from element 0 of the results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorZones(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Background form of SaveVendorZones. The DataSet is serialized when the request is
            ' written, so changing ds while the call is running should be avoided.
            Return Me.BeginInvoke("SaveVendorZones", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorZones(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the save and rethrows any error from it. The returned string is the same
            ' value the blocking call would give.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorZonesAsync(ByVal ds As System.Data.DataSet)
            ' Passes Nothing as user state and delegates to the full overload.
            Me.SaveVendorZonesAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorZonesAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Caches the completion delegate in SaveVendorZonesOperationCompleted the first time
            ' an asynchronous save is made.
            If (Me.SaveVendorZonesOperationCompleted Is Nothing) Then
                Me.SaveVendorZonesOperationCompleted = AddressOf Me.OnSaveVendorZonesOperationCompleted
            End If
            ' The string outcome is delivered by SaveVendorZonesCompleted, raised from
            ' OnSaveVendorZonesOperationCompleted.
            Me.InvokeAsync("SaveVendorZones", New Object() {ds}, Me.SaveVendorZonesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveVendorZonesAsync.
        ''' </summary>
        Private Sub OnSaveVendorZonesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check Error before reading any result of the save.
                RaiseEvent SaveVendorZonesCompleted(Me, New SaveVendorZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZones(ByVal corporateParentId As Integer) As System.Data.DataSet
            ' The response DataSet is rebuilt from the schema and data in the reply, so the tables
            ' and columns the client gets are defined by what the service sent.
            Dim results() As Object = Me.Invoke("GetZones", New Object() {corporateParentId})
            ' CType only casts, so a response without a DataSet yields Nothing, and callers should
            ' check for it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetZones(ByVal corporateParentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetZones without blocking; the caller later uses EndGetZones to get the
            ' DataSet.
            Return Me.BeginInvoke("GetZones", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetZones(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for completion and rethrows any error before the result is unpacked.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to DataSet exactly as the blocking GetZones does.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetZonesAsync(ByVal corporateParentId As Integer)
            ' Overload without user state; only one unlabeled GetZones call should be in progress
            ' at a time.
            Me.GetZonesAsync(corporateParentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetZonesAsync(ByVal corporateParentId As Integer, ByVal userState As Object)
            ' Lazily creates and keeps the GetZones completion delegate so repeated calls share
            ' it.
            If (Me.GetZonesOperationCompleted Is Nothing) Then
                Me.GetZonesOperationCompleted = AddressOf Me.OnGetZonesOperationCompleted
            End If
            ' The DataSet is delivered through GetZonesCompleted on the caller's synchronization
            ' context.
            Me.InvokeAsync("GetZones", New Object() {corporateParentId}, Me.GetZonesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completed GetZones call to the GetZonesCompleted event.
        ''' </summary>
        Private Sub OnGetZonesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetZonesCompletedEventArgs receives the raw results array along with the error,
                ' cancellation and state values.
                RaiseEvent GetZonesCompleted(Me, New GetZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteZone", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteZone(ByVal zoneId As Integer)
            ' DeleteZone has no return value, so the array Invoke returns is ignored. The caller
            ' learns of a failure only through an exception.
            Me.Invoke("DeleteZone", New Object() {zoneId})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteZone(ByVal zoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins a background delete. EndDeleteZone still has to be called, because that is
            ' where any failure of the call becomes visible.
            Return Me.BeginInvoke("DeleteZone", New Object() {zoneId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteZone(ByVal asyncResult As System.IAsyncResult)
            ' No result to unpack; this call only waits for completion and rethrows any error from
            ' the delete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteZoneAsync(ByVal zoneId As Integer)
            ' Passes Nothing as user state and delegates to the full overload.
            Me.DeleteZoneAsync(zoneId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteZoneAsync(ByVal zoneId As Integer, ByVal userState As Object)
            ' Caches the delete completion delegate on first use.
            If (Me.DeleteZoneOperationCompleted Is Nothing) Then
                Me.DeleteZoneOperationCompleted = AddressOf Me.OnDeleteZoneOperationCompleted
            End If
            ' Completion, including any error, is reported through DeleteZoneCompleted.
            Me.InvokeAsync("DeleteZone", New Object() {zoneId}, Me.DeleteZoneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for DeleteZoneAsync.
        ''' </summary>
        Private Sub OnDeleteZoneOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteZoneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the operation has no result, the plain AsyncCompletedEventArgs is used.
                ' It carries only Error, Cancelled and UserState, and the results array is
                ' dropped.
                RaiseEvent DeleteZoneCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckMailMergeFields", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckMailMergeFields(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object) As String
            ' The last three arguments are typed Object, so the runtime type of each value decides
            ' the XML type written for it. Passing a Boolean, a String or Nothing yields different
            ' request content, and the strings are sent exactly as given.
            Dim results() As Object = Me.Invoke("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos})
            ' The string result comes from element 0, or is Nothing when the response has none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckMailMergeFields(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Background form of CheckMailMergeFields, using the same argument order as the
            ' blocking call.
            Return Me.BeginInvoke("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckMailMergeFields(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the call before unpacking the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckMailMergeFieldsAsync(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object)
            ' Overload without user state, delegating to the seven-argument form.
            Me.CheckMailMergeFieldsAsync(pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckMailMergeFieldsAsync(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal userState As Object)
            ' Creates and caches the CheckMailMergeFields completion delegate the first time it is
            ' needed.
            If (Me.CheckMailMergeFieldsOperationCompleted Is Nothing) Then
                Me.CheckMailMergeFieldsOperationCompleted = AddressOf Me.OnCheckMailMergeFieldsOperationCompleted
            End If
            ' The result arrives through CheckMailMergeFieldsCompleted, raised via
            ' OnCheckMailMergeFieldsOperationCompleted.
            Me.InvokeAsync("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, Me.CheckMailMergeFieldsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckMailMergeFieldsAsync.
        ''' </summary>
        Private Sub OnCheckMailMergeFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckMailMergeFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results and status to CheckMailMergeFieldsCompleted subscribers.
                RaiseEvent CheckMailMergeFieldsCompleted(Me, New CheckMailMergeFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPriceListDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPriceListDates(ByVal vendorId As String) As System.Data.DataSet
            ' The vendor id is sent as a String here, while the zone operations above use Integer
            ' ids, so callers pass whatever text form the service expects.
            Dim results() As Object = Me.Invoke("GetPriceListDates", New Object() {vendorId})
            ' Casts element 0 to DataSet; the result is Nothing when the reply contains no data
            ' set.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPriceListDates(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetPriceListDates in the background; EndGetPriceListDates collects the
            ' DataSet.
            Return Me.BeginInvoke("GetPriceListDates", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPriceListDates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the call to finish and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the DataSet the same way as the blocking GetPriceListDates.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPriceListDatesAsync(ByVal vendorId As String)
            ' Overload without user state, delegating to the two-argument form.
            Me.GetPriceListDatesAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPriceListDatesAsync(ByVal vendorId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for GetPriceListDates and keeps it for later
            ' calls.
            If (Me.GetPriceListDatesOperationCompleted Is Nothing) Then
                Me.GetPriceListDatesOperationCompleted = AddressOf Me.OnGetPriceListDatesOperationCompleted
            End If
            ' The DataSet is delivered by GetPriceListDatesCompleted on the caller's
            ' synchronization context.
            Me.InvokeAsync("GetPriceListDates", New Object() {vendorId}, Me.GetPriceListDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetPriceListDatesAsync.
        ''' </summary>
        Private Sub OnGetPriceListDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceListDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results array and the status values to
                ' GetPriceListDatesCompletedEventArgs.
                RaiseEvent GetPriceListDatesCompleted(Me, New GetPriceListDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPreviousVendorPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPreviousVendorPriceLists(ByVal vendorId As String, ByVal pricelistdate As Date) As String
            ' pricelistdate is written to the request as a date-time value, so the Kind of the
            ' Date passed in can change the time-zone offset the service receives. The argument
            ' order must stay vendorId first, then pricelistdate.
            Dim results() As Object = Me.Invoke("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate})
            ' Element 0 holds the returned string, or Nothing when the response has no value.
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
