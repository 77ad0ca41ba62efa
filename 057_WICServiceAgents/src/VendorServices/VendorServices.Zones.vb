' Wraps the VendorServices SOAP operations as client calls: vendor search, zone lookup, save and
' delete, mail-merge field checks, price-list queries, email job submission and retail items. An
' operation is offered in up to three shapes over one SOAP binding: a blocking method built on
' Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and event-based Async overloads
' built on InvokeAsync. In the event form, the Async method stores a completion delegate in a
' per-operation field on first use. The base class calls the matching On...Completed method when
' the reply arrives, and that method raises the Completed event. Arguments always travel as an
' object array in parameter order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Wic

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The arguments reach the service by position, so the array below must keep this parameter
        ''' order. The Object-typed column arguments are serialized according to their runtime type.
        ''' </summary>
        Public Overloads Sub SearchAsync(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object, ByVal userState As Object)
            ' The completion delegate is created on the first call only and kept in this field, so
            ' later Search calls on the same instance reuse it instead of building a new one.
            If (Me.SearchOperationCompleted Is Nothing) Then
                ' InvokeAsync takes a SendOrPostCallback; the stored delegate points at the
                ' handler below, which turns the base class's completion data into the
                ' SearchCompleted event.
                Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
            End If
            ' A non-Nothing userState is the key for cancelling this call. It must not equal the
            ' state of another call still pending on this instance.
            Me.InvokeAsync("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns}, Me.SearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished Search call. It is posted through the AsyncOperation that
        ''' InvokeAsync created, so under a UI synchronization context the event fires on the thread
        ''' that started the call.
        ''' </summary>
        Private Sub OnSearchOperationCompleted(ByVal arg As Object)
            ' SearchCompletedEvent is the hidden backing field of the event. When nobody has
            ' subscribed, the result is dropped and no event args are built.
            If (Not (Me.SearchCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs to this callback, so
                ' the cast holds. Error is set when the call failed or was cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args get the whole results array plus the error, the cancelled flag
                ' and the caller's userState, so a handler can match the reply to the call that
                ' started it.
                RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action and namespaces are contract identifiers, not the address that is called. They
        ''' must match the service exactly or the request is not recognised. With wrapped literal
        ''' style each parameter name becomes an element name, so renaming a parameter changes the
        ''' message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorsWithZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetAllVendorsWithZones(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer) As String
            ' Invoke blocks until the response arrives. It throws a SoapException when the service
            ' returns a fault.
            Dim results() As Object = Me.Invoke("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId})
            ' The return value is the first entry of the results. A null element comes back as
            ' Nothing, and a value of another type throws InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult must be passed to EndGetAllVendorsWithZones to obtain the
        ''' result or the error of the call.
        ''' </summary>
        Public Function BeginGetAllVendorsWithZones(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once. The callback, if one is given, runs on a worker thread
            ' when the reply arrives, not on the caller's synchronization context.
            Return Me.BeginInvoke("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once for each IAsyncResult returned by BeginGetAllVendorsWithZones; the
        ''' IAsyncResult identifies which pending call's reply is read.
        ''' </summary>
        Public Function EndGetAllVendorsWithZones(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call finishes and rethrows any failure of that call here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so handlers cannot tell overlapping calls
        ''' apart by their state.
        ''' </summary>
        Public Overloads Sub GetAllVendorsWithZonesAsync(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer)
            ' With Nothing as the state, this call cannot be singled out by CancelAsync, because
            ' the base class keys cancellation on userState.
            Me.GetAllVendorsWithZonesAsync(corporateParentId, excludingZoneId, Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendorsWithZonesAsync(ByVal corporateParentId As Integer, ByVal excludingZoneId As Integer, ByVal userState As Object)
            ' Same lazy set-up as for Search. Each operation owns its own delegate field, so
            ' setting up one operation does not prepare another.
            If (Me.GetAllVendorsWithZonesOperationCompleted Is Nothing) Then
                Me.GetAllVendorsWithZonesOperationCompleted = AddressOf Me.OnGetAllVendorsWithZonesOperationCompleted
            End If
            ' The two Integers are boxed in service order, corporateParentId first and then
            ' excludingZoneId. Swapping them still compiles and sends the ids to the wrong
            ' elements.
            Me.InvokeAsync("GetAllVendorsWithZones", New Object() {corporateParentId, excludingZoneId}, Me.GetAllVendorsWithZonesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorsWithZonesOperationCompleted(ByVal arg As Object)
            ' If a call finishes while nobody is subscribed to GetAllVendorsWithZonesCompleted, it
            ' leaves no trace, and that includes any error it ended with.
            If (Not (Me.GetAllVendorsWithZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply sits in the first element of the results array, just as in the
                ' blocking form.
                RaiseEvent GetAllVendorsWithZonesCompleted(Me, New GetAllVendorsWithZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSelectedVendorWithZone", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetSelectedVendorWithZone(ByVal zoneId As Integer) As String
            ' Invoke finds this method's SOAP settings by the name string, so the string must stay
            ' equal to the VB method name. If one is renamed without the other, the call fails at
            ' run time.
            Dim results() As Object = Me.Invoke("GetSelectedVendorWithZone", New Object() {zoneId})
            ' Any string the service returns, Nothing included, is handed back unchanged; no
            ' checking is done here.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSelectedVendorWithZone(ByVal zoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState given here comes back as IAsyncResult.AsyncState, so the callback can
            ' read it without a shared field.
            Return Me.BeginInvoke("GetSelectedVendorWithZone", New Object() {zoneId}, callback, asyncState)
        End Function
        
        Public Function EndGetSelectedVendorWithZone(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSelectedVendorWithZoneAsync(ByVal zoneId As Integer)
            Me.GetSelectedVendorWithZoneAsync(zoneId, Nothing)
        End Sub
        
        Public Overloads Sub GetSelectedVendorWithZoneAsync(ByVal zoneId As Integer, ByVal userState As Object)
            ' The check runs on every call but assigns only once; after that the field is never
            ' set to Nothing again in this code.
            If (Me.GetSelectedVendorWithZoneOperationCompleted Is Nothing) Then
                Me.GetSelectedVendorWithZoneOperationCompleted = AddressOf Me.OnGetSelectedVendorWithZoneOperationCompleted
            End If
            ' zoneId is boxed into a one-element array. The request is queued and the method
            ' returns before any reply exists.
            Me.InvokeAsync("GetSelectedVendorWithZone", New Object() {zoneId}, Me.GetSelectedVendorWithZoneOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSelectedVendorWithZoneOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSelectedVendorWithZoneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true only when the call was cancelled through its userState; a call
                ' that simply failed reports its exception in Error instead.
                RaiseEvent GetSelectedVendorWithZoneCompleted(Me, New GetSelectedVendorWithZoneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Attribute order has no effect. This operation gets the same binding and compression
        ''' extension as the others.
        ''' </summary>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveVendorZones(ByVal ds As DataSet) As String
            ' The DataSet is written with its schema and a diffgram, so added, changed and deleted
            ' row states travel with it. Calling AcceptChanges beforehand marks every row
            ' unchanged.
            Dim results() As Object = Me.Invoke("SaveVendorZones", New Object() {ds})
            ' Nothing in this method calls AcceptChanges on ds, so its rows keep their added,
            ' changed or deleted states after the call returns, whatever the service did with
            ' them.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveVendorZones(ByVal ds As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is serialized the same way as in the blocking form, with its schema and
            ' row states.
            Return Me.BeginInvoke("SaveVendorZones", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorZones(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVendorZonesAsync(ByVal ds As DataSet)
            ' Because the state is Nothing, this save cannot be cancelled on its own, and its
            ' completion looks the same to a handler as any other state-less save.
            Me.SaveVendorZonesAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorZonesAsync(ByVal ds As DataSet, ByVal userState As Object)
            If (Me.SaveVendorZonesOperationCompleted Is Nothing) Then
                Me.SaveVendorZonesOperationCompleted = AddressOf Me.OnSaveVendorZonesOperationCompleted
            End If
            ' The argument array holds a reference to the caller's DataSet, not a snapshot of it.
            Me.InvokeAsync("SaveVendorZones", New Object() {ds}, Me.SaveVendorZonesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorZonesOperationCompleted(ByVal arg As Object)
            ' A failed save whose completion arrives with no handler subscribed is dropped without
            ' a sign, so callers that need the outcome must subscribe before calling.
            If (Not (Me.SaveVendorZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorZonesCompleted(Me, New SaveVendorZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetZones", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetZones(ByVal corporateParentId As Integer) As DataSet
            ' The returned DataSet is rebuilt on the client from the schema and data in the
            ' response.
            Dim results() As Object = Me.Invoke("GetZones", New Object() {corporateParentId})
            ' The caller gets a plain DataSet, not a typed subclass, so tables and columns are
            ' reached by name.
            Return CType(results(0),DataSet)
        End Function
        
        Public Function BeginGetZones(ByVal corporateParentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' An Integer cannot be Nothing, so an unset corporateParentId is sent as 0 rather than
            ' left out of the request.
            Return Me.BeginInvoke("GetZones", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        Public Function EndGetZones(ByVal asyncResult As System.IAsyncResult) As DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This gives the same plain DataSet as the blocking form, rebuilt from the response
            ' schema.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetZonesAsync(ByVal corporateParentId As Integer)
            Me.GetZonesAsync(corporateParentId, Nothing)
        End Sub
        
        Public Overloads Sub GetZonesAsync(ByVal corporateParentId As Integer, ByVal userState As Object)
            If (Me.GetZonesOperationCompleted Is Nothing) Then
                Me.GetZonesOperationCompleted = AddressOf Me.OnGetZonesOperationCompleted
            End If
            ' The single boxed id is the whole request body; the reply DataSet reaches handlers
            ' only through GetZonesCompletedEventArgs.
            Me.InvokeAsync("GetZones", New Object() {corporateParentId}, Me.GetZonesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetZonesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZonesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If nobody listens to GetZonesCompleted, the DataSet in the reply is never built
                ' into event args and is simply let go.
                RaiseEvent GetZonesCompleted(Me, New GetZonesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and namespaces follow the same pattern as the other operations, with
        ''' DeleteZone as the last part of the action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteZone", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Sub DeleteZone(ByVal zoneId As Integer)
            ' The operation returns no value, so success means only that no exception was thrown.
            Me.Invoke("DeleteZone", New Object() {zoneId})
        End Sub
        
        Public Function BeginDeleteZone(ByVal zoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The call must still be ended with EndDeleteZone even though there is no value,
            ' because a fault from the delete shows up only there.
            Return Me.BeginInvoke("DeleteZone", New Object() {zoneId}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteZone(ByVal asyncResult As System.IAsyncResult)
            ' The results array is thrown away; EndInvoke is called only so that it rethrows any
            ' fault from the delete.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteZoneAsync(ByVal zoneId As Integer)
            ' A state-less delete cannot be told apart from other pending deletes in
            ' DeleteZoneCompleted handlers.
            Me.DeleteZoneAsync(zoneId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteZoneAsync(ByVal zoneId As Integer, ByVal userState As Object)
            If (Me.DeleteZoneOperationCompleted Is Nothing) Then
                Me.DeleteZoneOperationCompleted = AddressOf Me.OnDeleteZoneOperationCompleted
            End If
            ' zoneId is boxed once; the base class holds the array until the request is written.
            Me.InvokeAsync("DeleteZone", New Object() {zoneId}, Me.DeleteZoneOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteZoneOperationCompleted(ByVal arg As Object)
            ' With no DeleteZoneCompleted subscriber, a failed delete made through this form goes
            ' unnoticed by the caller.
            If (Not (Me.DeleteZoneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeleteZone has no result, so the plain AsyncCompletedEventArgs carries only the
                ' error, cancellation and userState.
                RaiseEvent DeleteZoneCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The six arguments go in a fixed order: user id, aliases, image hashes, then the three
        ''' Object-typed permission values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckMailMergeFields", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function CheckMailMergeFields(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object) As String
            ' The three permission flags are typed Object, so the runtime type of each value
            ' decides how it is written to the message.
            Dim results() As Object = Me.Invoke("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos})
            ' The reply is a single string, and its format is set by the service; here it is only
            ' cast.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckMailMergeFields(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same six values in the same order as the blocking call, so both forms build an
            ' identical request.
            Return Me.BeginInvoke("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, callback, asyncState)
        End Function
        
        Public Function EndCheckMailMergeFields(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckMailMergeFieldsAsync(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object)
            ' The seven-argument overload does the work; this one only adds Nothing as the state.
            Me.CheckMailMergeFieldsAsync(pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos, Nothing)
        End Sub
        
        Public Overloads Sub CheckMailMergeFieldsAsync(ByVal pUserId As String, ByVal pAliases As String, ByVal pImageHashes As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal userState As Object)
            If (Me.CheckMailMergeFieldsOperationCompleted Is Nothing) Then
                Me.CheckMailMergeFieldsOperationCompleted = AddressOf Me.OnCheckMailMergeFieldsOperationCompleted
            End If
            ' The permission values are boxed as given, so whatever runtime type the caller chose
            ' for each is kept until serialization.
            Me.InvokeAsync("CheckMailMergeFields", New Object() {pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, Me.CheckMailMergeFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckMailMergeFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckMailMergeFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reads the string reply from the results held by
                ' CheckMailMergeFieldsCompletedEventArgs.
                RaiseEvent CheckMailMergeFieldsCompleted(Me, New CheckMailMergeFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPriceListDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetPriceListDates(ByVal vendorId As String) As DataSet
            ' vendorId is a String here while the zone calls take Integer ids. With Option Strict
            ' Off an Integer vendor id still compiles and is turned into its decimal text, so 42
            ' becomes "42".
            Dim results() As Object = Me.Invoke("GetPriceListDates", New Object() {vendorId})
            ' The dates come back as a plain DataSet; a null first element gives Nothing rather
            ' than an empty DataSet.
            Return CType(results(0),DataSet)
        End Function
        
        Public Function BeginGetPriceListDates(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single string argument as the blocking form; asyncState is handed back
            ' through the IAsyncResult.
            Return Me.BeginInvoke("GetPriceListDates", New Object() {vendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetPriceListDates(ByVal asyncResult As System.IAsyncResult) As DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, applied to the results of the call that the given
            ' IAsyncResult identifies.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetPriceListDatesAsync(ByVal vendorId As String)
            Me.GetPriceListDatesAsync(vendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetPriceListDatesAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetPriceListDatesOperationCompleted Is Nothing) Then
                Me.GetPriceListDatesOperationCompleted = AddressOf Me.OnGetPriceListDatesOperationCompleted
            End If
            ' The request is queued with the same one-element array; the DataSet reaches handlers
            ' only through the event.
            Me.InvokeAsync("GetPriceListDates", New Object() {vendorId}, Me.GetPriceListDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPriceListDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriceListDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancelled flag and userState are passed on unchanged
                ' to GetPriceListDatesCompletedEventArgs.
                RaiseEvent GetPriceListDatesCompleted(Me, New GetPriceListDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPreviousVendorPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetPreviousVendorPriceLists(ByVal vendorId As String, ByVal pricelistdate As Date) As String
            ' The DateTime's Kind decides whether a time-zone offset is written. A local value and
            ' a UTC value with the same clock time therefore reach the service as different
            ' instants, and an Unspecified value carries no offset at all.
            Dim results() As Object = Me.Invoke("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate})
            ' An unset Date is 1 January 0001 at midnight. That value is sent as it is, because a
            ' Date cannot be Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPreviousVendorPriceLists(ByVal vendorId As String, ByVal pricelistdate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' pricelistdate is boxed into the array here, which copies the value, so later changes
            ' to the caller's variable do not alter the request.
            Return Me.BeginInvoke("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate}, callback, asyncState)
        End Function
        
        Public Function EndGetPreviousVendorPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPreviousVendorPriceListsAsync(ByVal vendorId As String, ByVal pricelistdate As Date)
            ' Passes the Date through with a Nothing state; its Kind is kept, so the offset rule
            ' of the blocking form applies here too.
            Me.GetPreviousVendorPriceListsAsync(vendorId, pricelistdate, Nothing)
        End Sub
        
        Public Overloads Sub GetPreviousVendorPriceListsAsync(ByVal vendorId As String, ByVal pricelistdate As Date, ByVal userState As Object)
            If (Me.GetPreviousVendorPriceListsOperationCompleted Is Nothing) Then
                Me.GetPreviousVendorPriceListsOperationCompleted = AddressOf Me.OnGetPreviousVendorPriceListsOperationCompleted
            End If
            ' vendorId comes first and pricelistdate second, matching the order of the blocking
            ' call.
            Me.InvokeAsync("GetPreviousVendorPriceLists", New Object() {vendorId, pricelistdate}, Me.GetPreviousVendorPriceListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPreviousVendorPriceListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPreviousVendorPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler receives the string reply in the event args, or the exception in Error
                ' if the call failed.
                RaiseEvent GetPreviousVendorPriceListsCompleted(Me, New GetPreviousVendorPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SubmitEmailJob", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SubmitEmailJob(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String) As String
            ' pMailMessageXml is sent as a string, so its markup is escaped as text rather than
            ' embedded as elements. The port also travels as text and is not checked here.
            Dim results() As Object = Me.Invoke("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml})
            ' The service's string reply is returned as it is; nothing here reads or checks it.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSubmitEmailJob(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' With Option Strict Off, an Integer port passed to the String parameter converts
            ' implicitly, so 25 becomes "25".
            Return Me.BeginInvoke("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml}, callback, asyncState)
        End Function
        
        Public Function EndSubmitEmailJob(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitEmailJobAsync(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String)
            Me.SubmitEmailJobAsync(pSMTPServer, pSMTPPort, pMailMessageXml, Nothing)
        End Sub
        
        Public Overloads Sub SubmitEmailJobAsync(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String, ByVal userState As Object)
            If (Me.SubmitEmailJobOperationCompleted Is Nothing) Then
                Me.SubmitEmailJobOperationCompleted = AddressOf Me.OnSubmitEmailJobOperationCompleted
            End If
            ' The three strings are boxed in the order server, port, message XML; the message text
            ' is escaped when the request is written.
            Me.InvokeAsync("SubmitEmailJob", New Object() {pSMTPServer, pSMTPPort, pMailMessageXml}, Me.SubmitEmailJobOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitEmailJobOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitEmailJobCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If no handler is subscribed, the reply from the email job submission is dropped
                ' along with any error.
                RaiseEvent SubmitEmailJobCompleted(Me, New SubmitEmailJobCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation takes no parameters, so its wrapper element in the request carries no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRetailItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetRetailItems() As DataTable
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements; the operation takes no parameters.
            Dim results() As Object = Me.Invoke("GetRetailItems", New Object(-1) {})
            ' The table arrives with its schema. A null element in the response returns Nothing.
            Return CType(results(0),DataTable)
        End Function
        
        ''' <summary>
        ''' This passes the same empty argument array as the blocking call, so both forms send an
        ''' identical request.
        ''' </summary>
        Public Function BeginGetRetailItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' When callback is Nothing, the caller must wait on the returned IAsyncResult's
            ' AsyncWaitHandle or poll IsCompleted to learn when the reply has arrived.
            Return Me.BeginInvoke("GetRetailItems", New Object(-1) {}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
