' Gives client access to the service's communication-template, contact and address operations over
' SOAP, offering most operations in three calling styles that build the same request. The
' synchronous method packs its arguments into an object array in declared order, sends it through
' the base protocol's Invoke and casts the first element of the reply. The Begin/End pair splits
' that into starting the call and later collecting the same result. The Async overloads create a
' per-operation completion delegate on first use, start the call, and route the finished call to a
' private handler that raises the matching Completed event. Operations with ByRef parameters read
' the service's updated value from the second reply element.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace Global.WIC.LocalCache.SystemServices
    
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetAddressesAndContactsDataSetByC"& _ 
            "ontactType", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAddressesAndContactsDataSetByContactType(ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String) As String
            ' Invoke blocks until the response arrives. It looks up serialization details by the
            ' method name string, so the literal must match this method's own name. In wrapped
            ' literal style the parameter names become the request's element names, so renaming a
            ' parameter changes the message sent. A SOAP fault or transport failure surfaces here
            ' as an exception.
            Dim results() As Object = Me.Invoke("GetAddressesAndContactsDataSetByContactType", New Object() {TableName, TableKey, ContactType})
            ' The function's return value is always at index 0 of the results array, and a nil
            ' reply converts to Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAddressesAndContactsDataSetByContactType(ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult is the handle
            ' EndGetAddressesAndContactsDataSetByContactType needs to obtain the string, and
            ' callback, if supplied, runs when the response is ready.
            Return Me.BeginInvoke("GetAddressesAndContactsDataSetByContactType", New Object() {TableName, TableKey, ContactType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAddressesAndContactsDataSetByContactType(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any failure from it, so
            ' errors from the Begin call appear here rather than in BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAddressesAndContactsDataSetByContactTypeAsync(ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String)
            ' Passing Nothing as userState means the call carries no caller token, so the event's
            ' UserState will be Nothing and concurrent calls cannot be told apart by it.
            Me.GetAddressesAndContactsDataSetByContactTypeAsync(TableName, TableKey, ContactType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAddressesAndContactsDataSetByContactTypeAsync(ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String, ByVal userState As Object)
            ' The completion delegate is created on first use and reused by later calls. It must
            ' exist before InvokeAsync, which takes it as the callback.
            If (Me.GetAddressesAndContactsDataSetByContactTypeOperationCompleted Is Nothing) Then
                Me.GetAddressesAndContactsDataSetByContactTypeOperationCompleted = AddressOf Me.OnGetAddressesAndContactsDataSetByContactTypeOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or a failure arrives, the base class
            ' calls the delegate with InvokeCompletedEventArgs through the synchronization context
            ' captured when the call started, so a UI caller gets the event on its own thread.
            Me.InvokeAsync("GetAddressesAndContactsDataSetByContactType", New Object() {TableName, TableKey, ContactType}, Me.GetAddressesAndContactsDataSetByContactTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressesAndContactsDataSetByContactTypeOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing delegate. With no subscriber nothing is raised,
            ' and the result, including any error, is dropped.
            If (Not (Me.GetAddressesAndContactsDataSetByContactTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on, so the string sits at index 0 of it. Error
                ' is set instead of a usable result when the call failed, and Cancelled when it
                ' was cancelled.
                RaiseEvent GetAddressesAndContactsDataSetByContactTypeCompleted(Me, New GetAddressesAndContactsDataSetByContactTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetCurrentCommunicationTemplates",  _
            RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentCommunicationTemplates(ByVal SystemName As String) As String
            ' The system name goes out as the only request element, and the template data comes
            ' back as a string at index 0.
            Dim results() As Object = Me.Invoke("GetCurrentCommunicationTemplates", New Object() {SystemName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCurrentCommunicationTemplates(ByVal SystemName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the only handle
            ' EndGetCurrentCommunicationTemplates accepts for collecting this request's string.
            Return Me.BeginInvoke("GetCurrentCommunicationTemplates", New Object() {SystemName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCurrentCommunicationTemplates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrentCommunicationTemplatesAsync(ByVal SystemName As String)
            Me.GetCurrentCommunicationTemplatesAsync(SystemName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrentCommunicationTemplatesAsync(ByVal SystemName As String, ByVal userState As Object)
            ' Because the stored delegate is reused, concurrent calls of this operation all
            ' complete through the one handler, and userState is what tells them apart in the
            ' event.
            If (Me.GetCurrentCommunicationTemplatesOperationCompleted Is Nothing) Then
                Me.GetCurrentCommunicationTemplatesOperationCompleted = AddressOf Me.OnGetCurrentCommunicationTemplatesOperationCompleted
            End If
            Me.InvokeAsync("GetCurrentCommunicationTemplates", New Object() {SystemName}, Me.GetCurrentCommunicationTemplatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentCommunicationTemplatesOperationCompleted(ByVal arg As Object)
            ' For example, calling GetCurrentCommunicationTemplatesAsync with no handler attached
            ' still sends the request, but the returned templates are discarded here.
            If (Not (Me.GetCurrentCommunicationTemplatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentCommunicationTemplatesCompleted(Me, New GetCurrentCommunicationTemplatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetCommunicationData", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCommunicationData(ByRef CommunicationTemplateID As Integer) As String
            ' CommunicationTemplateID travels in the request and is also a reply element, so the
            ' service can send back a different value.
            Dim results() As Object = Me.Invoke("GetCommunicationData", New Object() {CommunicationTemplateID})
            ' Index 1 holds the ID as returned by the service and overwrites the caller's
            ' variable. A caller passing 5 ends up with whatever integer the reply carries, and a
            ' nil value converts to 0.
            CommunicationTemplateID = CType(results(1),Integer)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCommunicationData(ByVal CommunicationTemplateID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the ID by value because nothing can be written back when the
            ' call starts. The updated ID is only available from EndGetCommunicationData.
            Return Me.BeginInvoke("GetCommunicationData", New Object() {CommunicationTemplateID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCommunicationData(ByVal asyncResult As System.IAsyncResult, ByRef CommunicationTemplateID As Integer) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If EndInvoke throws, this assignment never runs, so the caller's ID variable keeps
            ' the value it had before the call.
            CommunicationTemplateID = CType(results(1),Integer)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCommunicationDataAsync(ByVal CommunicationTemplateID As Integer)
            Me.GetCommunicationDataAsync(CommunicationTemplateID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCommunicationDataAsync(ByVal CommunicationTemplateID As Integer, ByVal userState As Object)
            If (Me.GetCommunicationDataOperationCompleted Is Nothing) Then
                Me.GetCommunicationDataOperationCompleted = AddressOf Me.OnGetCommunicationDataOperationCompleted
            End If
            ' The event-based path writes no ByRef value back. The returned ID is still present in
            ' the Results array handed to the event arguments, at index 1 after the string.
            Me.InvokeAsync("GetCommunicationData", New Object() {CommunicationTemplateID}, Me.GetCommunicationDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCommunicationDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommunicationDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommunicationDataCompleted(Me, New GetCommunicationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveCommunicationData", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCommunicationData(ByRef CommDataXML As String) As String
            ' CommDataXML is both sent and received: the reply carries a second value that
            ' replaces the caller's string after the call.
            Dim results() As Object = Me.Invoke("SaveCommunicationData", New Object() {CommDataXML})
            ' The overwrite happens only after Invoke returns normally. On an exception the
            ' caller's XML stays as it was, and a nil reply element sets it to Nothing.
            CommDataXML = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCommunicationData(ByVal CommDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XML string goes out by value here, and its replacement is delivered only through
            ' the ByRef parameter of EndSaveCommunicationData.
            Return Me.BeginInvoke("SaveCommunicationData", New Object() {CommDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCommunicationData(ByVal asyncResult As System.IAsyncResult, ByRef CommDataXML As String) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 carries the reply's version of the XML and index 0 the function result.
            ' Swapping these two casts would mix up the strings without any type error, because
            ' both are String.
            CommDataXML = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCommunicationDataAsync(ByVal CommDataXML As String)
            Me.SaveCommunicationDataAsync(CommDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCommunicationDataAsync(ByVal CommDataXML As String, ByVal userState As Object)
            If (Me.SaveCommunicationDataOperationCompleted Is Nothing) Then
                Me.SaveCommunicationDataOperationCompleted = AddressOf Me.OnSaveCommunicationDataOperationCompleted
            End If
            ' The userState passed in is echoed back in the event arguments, which lets a handler
            ' match a reply to the XML it saved when several saves are in flight.
            Me.InvokeAsync("SaveCommunicationData", New Object() {CommDataXML}, Me.SaveCommunicationDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCommunicationDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCommunicationDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCommunicationDataCompleted(Me, New SaveCommunicationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetVendorContactDataByCrossRefID", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorContactDataByCrossRefID(ByVal ContactCrossRefID As Integer) As String
            ' The cross-reference ID is boxed into the request array, and the vendor contact data
            ' comes back as a single string at index 0.
            Dim results() As Object = Me.Invoke("GetVendorContactDataByCrossRefID", New Object() {ContactCrossRefID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorContactDataByCrossRefID(ByVal ContactCrossRefID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorContactDataByCrossRefID", New Object() {ContactCrossRefID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorContactDataByCrossRefID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorContactDataByCrossRefIDAsync(ByVal ContactCrossRefID As Integer)
            Me.GetVendorContactDataByCrossRefIDAsync(ContactCrossRefID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorContactDataByCrossRefIDAsync(ByVal ContactCrossRefID As Integer, ByVal userState As Object)
            If (Me.GetVendorContactDataByCrossRefIDOperationCompleted Is Nothing) Then
                Me.GetVendorContactDataByCrossRefIDOperationCompleted = AddressOf Me.OnGetVendorContactDataByCrossRefIDOperationCompleted
            End If
            Me.InvokeAsync("GetVendorContactDataByCrossRefID", New Object() {ContactCrossRefID}, Me.GetVendorContactDataByCrossRefIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorContactDataByCrossRefIDOperationCompleted(ByVal arg As Object)
            ' The vendor data is raised only when GetVendorContactDataByCrossRefIDCompleted has a
            ' subscriber; otherwise the reply is discarded.
            If (Not (Me.GetVendorContactDataByCrossRefIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorContactDataByCrossRefIDCompleted(Me, New GetVendorContactDataByCrossRefIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/LookupAddress", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LookupAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String) As String
            ' The five address parts are sent by position in the order Address1, Address2, City,
            ' State, Zip. Reordering this array would send each value under another parameter's
            ' element name.
            Dim results() As Object = Me.Invoke("LookupAddress", New Object() {Address1, Address2, City, State, Zip})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLookupAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form builds the identical five-element array, so any change to the
            ' parameter order must be made here, in the synchronous form and in the Async form
            ' together.
            Return Me.BeginInvoke("LookupAddress", New Object() {Address1, Address2, City, State, Zip}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLookupAddress(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LookupAddressAsync(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String)
            Me.LookupAddressAsync(Address1, Address2, City, State, Zip, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LookupAddressAsync(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal userState As Object)
            If (Me.LookupAddressOperationCompleted Is Nothing) Then
                Me.LookupAddressOperationCompleted = AddressOf Me.OnLookupAddressOperationCompleted
            End If
            ' Empty strings and Nothing are passed through unchanged; the proxy applies no
            ' validation, so any rule about required address fields rests with the service.
            Me.InvokeAsync("LookupAddress", New Object() {Address1, Address2, City, State, Zip}, Me.LookupAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnLookupAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.LookupAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LookupAddressCompleted(Me, New LookupAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/LookupContacts", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LookupContacts(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String) As String
            ' The three name parts go out as separate elements, and the matching contacts come
            ' back as one string at index 0.
            Dim results() As Object = Me.Invoke("LookupContacts", New Object() {FirstName, MiddleInitial, LastName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLookupContacts(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LookupContacts", New Object() {FirstName, MiddleInitial, LastName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLookupContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LookupContactsAsync(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String)
            Me.LookupContactsAsync(FirstName, MiddleInitial, LastName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LookupContactsAsync(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal userState As Object)
            If (Me.LookupContactsOperationCompleted Is Nothing) Then
                Me.LookupContactsOperationCompleted = AddressOf Me.OnLookupContactsOperationCompleted
            End If
            ' The argument array is built now, so the request reflects the name values as they
            ' were when LookupContactsAsync was called.
            Me.InvokeAsync("LookupContacts", New Object() {FirstName, MiddleInitial, LastName}, Me.LookupContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLookupContactsOperationCompleted(ByVal arg As Object)
            ' LookupContactsCompleted handlers find the contacts string at index 0 of Results.
            ' With no handler attached, the result is discarded.
            If (Not (Me.LookupContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LookupContactsCompleted(Me, New LookupContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetSharedAddresses", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSharedAddresses(ByVal addressId As Integer, ByVal currentAddressCrossRefID As Integer) As System.Data.DataSet
            ' Unlike the string-returning calls, this one deserializes the reply into a DataSet,
            ' so the returned object carries tables and rows directly.
            Dim results() As Object = Me.Invoke("GetSharedAddresses", New Object() {addressId, currentAddressCrossRefID})
            ' CType to DataSet is a reference conversion: if the reply element was nil the result
            ' is Nothing, so callers need a check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSharedAddresses(ByVal addressId As Integer, ByVal currentAddressCrossRefID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSharedAddresses", New Object() {addressId, currentAddressCrossRefID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSharedAddresses(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Uses the same reference conversion as the synchronous form. Any exception from the
            ' call is rethrown by EndInvoke before this line is reached.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSharedAddressesAsync(ByVal addressId As Integer, ByVal currentAddressCrossRefID As Integer)
            Me.GetSharedAddressesAsync(addressId, currentAddressCrossRefID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSharedAddressesAsync(ByVal addressId As Integer, ByVal currentAddressCrossRefID As Integer, ByVal userState As Object)
            If (Me.GetSharedAddressesOperationCompleted Is Nothing) Then
                Me.GetSharedAddressesOperationCompleted = AddressOf Me.OnGetSharedAddressesOperationCompleted
            End If
            ' Both integer IDs are sent in the order addressId, then currentAddressCrossRefID, and
            ' the DataSet ends up as element 0 of the Results passed to the event.
            Me.InvokeAsync("GetSharedAddresses", New Object() {addressId, currentAddressCrossRefID}, Me.GetSharedAddressesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSharedAddressesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSharedAddressesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the DataSet inside Results at index 0, or Error is set
                ' instead if the call or its deserialization failed.
                RaiseEvent GetSharedAddressesCompleted(Me, New GetSharedAddressesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveAddressRecord", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAddressRecord(ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal LegalMunicipalityID As String, ByVal CountyCd As String) As Integer
            ' Eight values go out in a fixed order, from AddressID first to CountyCd last.
            ' LegalMunicipalityID is declared as String even though AddressID is an Integer, so it
            ' is sent as text.
            Dim results() As Object = Me.Invoke("SaveAddressRecord", New Object() {AddressID, Address1, Address2, City, StateCd, ZIPCode, LegalMunicipalityID, CountyCd})
            ' The reply's integer is unboxed from index 0. Nothing in this method ties it to the
            ' AddressID passed in; only the service decides what it returns.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAddressRecord(ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal LegalMunicipalityID As String, ByVal CountyCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAddressRecord", New Object() {AddressID, Address1, Address2, City, StateCd, ZIPCode, LegalMunicipalityID, CountyCd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAddressRecord(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the integer the same way as SaveAddressRecord. A failed call throws from
            ' EndInvoke instead of returning a value.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAddressRecordAsync(ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal LegalMunicipalityID As String, ByVal CountyCd As String)
            Me.SaveAddressRecordAsync(AddressID, Address1, Address2, City, StateCd, ZIPCode, LegalMunicipalityID, CountyCd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAddressRecordAsync(ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal LegalMunicipalityID As String, ByVal CountyCd As String, ByVal userState As Object)
            If (Me.SaveAddressRecordOperationCompleted Is Nothing) Then
                Me.SaveAddressRecordOperationCompleted = AddressOf Me.OnSaveAddressRecordOperationCompleted
            End If
            ' The eight values are captured now, and the integer result is later found at index 0
            ' of the Results array handed to SaveAddressRecordCompletedEventArgs.
            Me.InvokeAsync("SaveAddressRecord", New Object() {AddressID, Address1, Address2, City, StateCd, ZIPCode, LegalMunicipalityID, CountyCd}, Me.SaveAddressRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAddressRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAddressRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAddressRecordCompleted(Me, New SaveAddressRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveAddressCrossRefRecord", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAddressCrossRefRecord(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressID As Integer, ByVal AddressType As String, ByVal Active As String) As Integer
            ' Six values are sent in order, mixing the integer IDs with the string fields
            ' TableName, TableKey, AddressType and Active. Active travels as a String, not a
            ' Boolean.
            Dim results() As Object = Me.Invoke("SaveAddressCrossRefRecord", New Object() {AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active})
            ' The integer result is read from index 0, the same way as the other save calls.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAddressCrossRefRecord(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressID As Integer, ByVal AddressType As String, ByVal Active As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps exactly the synchronous argument order, so the service sees the
            ' same element sequence either way.
            Return Me.BeginInvoke("SaveAddressCrossRefRecord", New Object() {AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAddressCrossRefRecord(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows a failed call's exception; otherwise the integer at index 0 is
            ' unboxed and returned.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAddressCrossRefRecordAsync(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressID As Integer, ByVal AddressType As String, ByVal Active As String)
            ' Forwards with Nothing as userState, so the completion carries no caller token to
            ' tell concurrent saves of this kind apart.
            Me.SaveAddressCrossRefRecordAsync(AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active, Nothing)
        End Sub
        
    End Class
    
End Namespace
