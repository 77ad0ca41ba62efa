' Wraps operations of a remote vendor SOAP service as client calls. Each operation comes in three
' forms, and all of them go through the base SoapHttpClientProtocol: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-driven Async overload
' through InvokeAsync. Each form packs its arguments into an object array in the service's
' parameter order and casts slot 0 of the result array to a DataTable or String. The Async forms
' cache a completion delegate per operation on first use, and a private handler turns the base
' class's completion data into a typed Completed event. The SOAP attributes on each blocking
' method govern all three forms, because the base class finds them by the operation name string.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

	Partial Public Class VendorServices
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

		''' <summary>
		''' Finishes a call started with BeginGetRetailItems and must receive the IAsyncResult that
		''' call returned. EndInvoke waits for the response and rethrows any fault or transport
		''' error from the exchange, so failures surface here rather than in the callback.
		''' </summary>
		Public Function EndGetRetailItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
			' The result array holds the return value first and then any out parameters; this
			' operation has none, so only slot 0 is read.
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' CType on a Nothing result yields Nothing instead of throwing, so callers can receive
			' no table when the response carries no value.
			Return CType(results(0),System.Data.DataTable)
		End Function

		''' <summary>
		''' Starts the call with Nothing as user state; because userState is also the key
		''' CancelAsync uses, only use this overload when no per-call context or targeted cancel is
		''' needed.
		''' </summary>
		Public Overloads Sub GetRetailItemsAsync()
			Me.GetRetailItemsAsync(Nothing)
		End Sub

		''' <summary>
		''' Starts the operation without blocking and reports through GetRetailItemsCompleted
		''' instead of a return value. Give each outstanding call a distinct userState so handlers
		''' can match results to requests and CancelAsync can target one call.
		''' </summary>
		Public Overloads Sub GetRetailItemsAsync(ByVal userState As Object)
			' The completion delegate is created once and kept in the field, so later calls reuse
			' the same instance.
			If (Me.GetRetailItemsOperationCompleted Is Nothing) Then
				Me.GetRetailItemsOperationCompleted = AddressOf Me.OnGetRetailItemsOperationCompleted
			End If
			' New Object(-1) {} declares an array with upper bound -1, which means zero elements,
			' because the operation takes no parameters. InvokeAsync posts the completion delegate
			' through the synchronization context that is current at this call, so in a UI
			' application the handler runs on the calling UI thread.
			Me.InvokeAsync("GetRetailItems", New Object(-1) {}, Me.GetRetailItemsOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Bridges the untyped completion data from InvokeAsync to the typed
		''' GetRetailItemsCompleted event.
		''' </summary>
		Private Sub OnGetRetailItemsOperationCompleted(ByVal arg As Object)
			' GetRetailItemsCompletedEvent is the hidden backing field Visual Basic creates for
			' the event. It is Nothing when no handler is attached, and then the outcome,
			' including any error, is dropped without notice.
			If (Not (Me.GetRetailItemsCompletedEvent) Is Nothing) Then
				' The base class passes an InvokeCompletedEventArgs to this delegate, which
				' carries the result array and the call's status.
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Results, Error, Cancelled and UserState are forwarded unchanged. An error is not
				' thrown here; it travels in the event arguments for the handler to inspect.
				RaiseEvent GetRetailItemsCompleted(Me, New GetRetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The first argument is the SOAPAction header sent with the request. Literal use with
		''' Wrapped style puts the parameters inside an element named after the operation in the
		''' request namespace. The string passed to Invoke must equal this method's name, because
		''' the base class looks up these attributes by that name for every form of the call.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveRetailItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function SaveRetailItems(ByVal ChangedRecords As System.Data.DataTable) As System.Data.DataTable
			' The ChangedRecords table is serialized into the request body under an element named
			' after this parameter, so renaming the parameter changes the XML sent.
			Dim results() As Object = Me.Invoke("SaveRetailItems", New Object() {ChangedRecords})
			' The reply is a new DataTable deserialized from the response, not the instance that
			' was sent.
			Return CType(results(0),System.Data.DataTable)
		End Function

		''' <summary>
		''' Starts the same exchange without blocking. The callback runs when the response is in,
		''' and asyncState rides along on the IAsyncResult for the caller's own use.
		''' EndSaveRetailItems must then be called with the returned IAsyncResult to get the table
		''' or the error.
		''' </summary>
		Public Function BeginSaveRetailItems(ByVal ChangedRecords As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("SaveRetailItems", New Object() {ChangedRecords}, callback, asyncState)
		End Function

		''' <summary>
		''' Like the other End methods, this waits if the call has not finished and rethrows the
		''' call's exception.
		''' </summary>
		Public Function EndSaveRetailItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),System.Data.DataTable)
		End Function

		Public Overloads Sub SaveRetailItemsAsync(ByVal ChangedRecords As System.Data.DataTable)
			' Forwards Nothing as the user state, so a handler cannot tell calls made through this
			' overload apart.
			Me.SaveRetailItemsAsync(ChangedRecords, Nothing)
		End Sub

		''' <summary>
		''' Uses the same event pattern as the other Async overloads: the cached delegate routes the
		''' outcome to OnSaveRetailItemsOperationCompleted, which raises SaveRetailItemsCompleted.
		''' </summary>
		Public Overloads Sub SaveRetailItemsAsync(ByVal ChangedRecords As System.Data.DataTable, ByVal userState As Object)
			If (Me.SaveRetailItemsOperationCompleted Is Nothing) Then
				Me.SaveRetailItemsOperationCompleted = AddressOf Me.OnSaveRetailItemsOperationCompleted
			End If
			' The argument array order must match the parameters of the blocking SaveRetailItems
			' method, because the base class pairs array slots with that method's parameters by
			' position.
			Me.InvokeAsync("SaveRetailItems", New Object() {ChangedRecords}, Me.SaveRetailItemsOperationCompleted, userState)
		End Sub

		Private Sub OnSaveRetailItemsOperationCompleted(ByVal arg As Object)
			If (Not (Me.SaveRetailItemsCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' A failed or cancelled call still arrives through this event, so handlers should
				' check Error and Cancelled before reading a result.
				RaiseEvent SaveRetailItemsCompleted(Me, New SaveRetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Same binding as the other operations. Only the operation name in the SOAPAction differs,
		''' and it must match the Invoke string below.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function GetOwner(ByVal OwnerID As Integer) As String
			' OwnerID is an Integer, so it is boxed into the argument array and written as an XML
			' integer.
			Dim results() As Object = Me.Invoke("GetOwner", New Object() {OwnerID})
			' The service's reply is returned as plain text. This proxy does not parse or check
			' it.
			Return CType(results(0),String)
		End Function

		Public Function BeginGetOwner(ByVal OwnerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' The Begin form builds the same one-element array as the blocking call, so the two
			' must change together if the parameters change.
			Return Me.BeginInvoke("GetOwner", New Object() {OwnerID}, callback, asyncState)
		End Function

		''' <summary>
		''' Waits until the call is done and returns the String from slot 0, or Nothing when the
		''' response held no value.
		''' </summary>
		Public Function EndGetOwner(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub GetOwnerAsync(ByVal OwnerID As Integer)
			Me.GetOwnerAsync(OwnerID, Nothing)
		End Sub

		''' <summary>
		''' The first call lazily sets GetOwnerOperationCompleted. Each later call reuses it, and
		''' userState keys the call for CancelAsync.
		''' </summary>
		Public Overloads Sub GetOwnerAsync(ByVal OwnerID As Integer, ByVal userState As Object)
			If (Me.GetOwnerOperationCompleted Is Nothing) Then
				Me.GetOwnerOperationCompleted = AddressOf Me.OnGetOwnerOperationCompleted
			End If
			Me.InvokeAsync("GetOwner", New Object() {OwnerID}, Me.GetOwnerOperationCompleted, userState)
		End Sub

		Private Sub OnGetOwnerOperationCompleted(ByVal arg As Object)
			' With no GetOwnerCompleted handler attached, the outcome is discarded, so attach the
			' handler before calling GetOwnerAsync.
			If (Not (Me.GetOwnerCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetOwnerCompleted(Me, New GetOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The operation takes no parameters, so each of its three forms sends an empty array built
		''' with New Object(-1) {}.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOwners", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function GetOwners() As String
			' The whole reply comes back as a single String in slot 0.
			Dim results() As Object = Me.Invoke("GetOwners", New Object(-1) {})
			Return CType(results(0),String)
		End Function

		Public Function BeginGetOwners(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("GetOwners", New Object(-1) {}, callback, asyncState)
		End Function

		Public Function EndGetOwners(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub GetOwnersAsync()
			Me.GetOwnersAsync(Nothing)
		End Sub

		Public Overloads Sub GetOwnersAsync(ByVal userState As Object)
			' Same lazy delegate setup as the other Async methods, kept per operation so each
			' completion raises its own event.
			If (Me.GetOwnersOperationCompleted Is Nothing) Then
				Me.GetOwnersOperationCompleted = AddressOf Me.OnGetOwnersOperationCompleted
			End If
			Me.InvokeAsync("GetOwners", New Object(-1) {}, Me.GetOwnersOperationCompleted, userState)
		End Sub

		Private Sub OnGetOwnersOperationCompleted(ByVal arg As Object)
			' As elsewhere, nothing is raised without a subscriber, so errors from GetOwnersAsync
			' go unseen unless GetOwnersCompleted is handled.
			If (Not (Me.GetOwnersCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetOwnersCompleted(Me, New GetOwnersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The SOAP binding matches the other operations, and the SOAPAction ends in SaveOwner.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function SaveOwner(ByVal OwnerXML As String) As String
			' OwnerXML is sent as an ordinary string, so any markup it holds is escaped as text
			' inside the request element rather than embedded as XML. This proxy neither parses
			' nor validates it.
			Dim results() As Object = Me.Invoke("SaveOwner", New Object() {OwnerXML})
			Return CType(results(0),String)
		End Function

		Public Function BeginSaveOwner(ByVal OwnerXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Sends the same single-string array as SaveOwner, with the callback and state passed
			' straight through to BeginInvoke.
			Return Me.BeginInvoke("SaveOwner", New Object() {OwnerXML}, callback, asyncState)
		End Function

		Public Function EndSaveOwner(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub SaveOwnerAsync(ByVal OwnerXML As String)
			Me.SaveOwnerAsync(OwnerXML, Nothing)
		End Sub

		Public Overloads Sub SaveOwnerAsync(ByVal OwnerXML As String, ByVal userState As Object)
			' The delegate is cached here on first use. Without it, InvokeAsync would have no way
			' to reach OnSaveOwnerOperationCompleted.
			If (Me.SaveOwnerOperationCompleted Is Nothing) Then
				Me.SaveOwnerOperationCompleted = AddressOf Me.OnSaveOwnerOperationCompleted
			End If
			Me.InvokeAsync("SaveOwner", New Object() {OwnerXML}, Me.SaveOwnerOperationCompleted, userState)
		End Sub

		Private Sub OnSaveOwnerOperationCompleted(ByVal arg As Object)
			If (Not (Me.SaveOwnerCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent SaveOwnerCompleted(Me, New SaveOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The SOAPAction here ends in SaveOwners, the plural operation, which is distinct from
		''' SaveOwner even though both take one string.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOwners", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function SaveOwners(ByVal OwnersXML As String) As String
			' OwnersXML goes out verbatim as one string argument. Nothing here checks its content
			' before sending.
			Dim results() As Object = Me.Invoke("SaveOwners", New Object() {OwnersXML})
			Return CType(results(0),String)
		End Function

		Public Function BeginSaveOwners(ByVal OwnersXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("SaveOwners", New Object() {OwnersXML}, callback, asyncState)
		End Function

		Public Function EndSaveOwners(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub SaveOwnersAsync(ByVal OwnersXML As String)
			Me.SaveOwnersAsync(OwnersXML, Nothing)
		End Sub

		Public Overloads Sub SaveOwnersAsync(ByVal OwnersXML As String, ByVal userState As Object)
			' Caches the completion delegate for SaveOwners the same way, separately from the
			' SaveOwner field.
			If (Me.SaveOwnersOperationCompleted Is Nothing) Then
				Me.SaveOwnersOperationCompleted = AddressOf Me.OnSaveOwnersOperationCompleted
			End If
			Me.InvokeAsync("SaveOwners", New Object() {OwnersXML}, Me.SaveOwnersOperationCompleted, userState)
		End Sub

		Private Sub OnSaveOwnersOperationCompleted(ByVal arg As Object)
			If (Not (Me.SaveOwnersCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent SaveOwnersCompleted(Me, New SaveOwnersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Same binding pattern. The SOAPAction names DeleteOwner.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function DeleteOwner(ByVal OwnerID As Integer) As String
			' The Integer OwnerID is boxed into the argument array. The String reply is passed
			' back as is, and its meaning is set by the service.
			Dim results() As Object = Me.Invoke("DeleteOwner", New Object() {OwnerID})
			Return CType(results(0),String)
		End Function

		Public Function BeginDeleteOwner(ByVal OwnerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("DeleteOwner", New Object() {OwnerID}, callback, asyncState)
		End Function

		Public Function EndDeleteOwner(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub DeleteOwnerAsync(ByVal OwnerID As Integer)
			Me.DeleteOwnerAsync(OwnerID, Nothing)
		End Sub

		Public Overloads Sub DeleteOwnerAsync(ByVal OwnerID As Integer, ByVal userState As Object)
			If (Me.DeleteOwnerOperationCompleted Is Nothing) Then
				Me.DeleteOwnerOperationCompleted = AddressOf Me.OnDeleteOwnerOperationCompleted
			End If
			' Starts the delete without blocking. Its outcome reaches callers only through
			' DeleteOwnerCompleted.
			Me.InvokeAsync("DeleteOwner", New Object() {OwnerID}, Me.DeleteOwnerOperationCompleted, userState)
		End Sub

		Private Sub OnDeleteOwnerOperationCompleted(ByVal arg As Object)
			If (Not (Me.DeleteOwnerCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent DeleteOwnerCompleted(Me, New DeleteOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The call sends six parameters in this exact order. The blocking, Begin and Async forms
		''' each build the same array, so a change to the list has to be made in every form.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMailMergeData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function GetMailMergeData(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object) As String
			' pUseSingleTableView is declared as Object, so the runtime type of the value passed,
			' not a fixed schema type, decides how it is written in the request.
			Dim results() As Object = Me.Invoke("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView})
			Return CType(results(0),String)
		End Function

		Public Function BeginGetMailMergeData(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Same six-slot array as the blocking call, followed by the callback and state for the
			' Begin/End pattern.
			Return Me.BeginInvoke("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView}, callback, asyncState)
		End Function

		Public Function EndGetMailMergeData(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub GetMailMergeDataAsync(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object)
			' Forwards all six values plus Nothing as user state to the full overload.
			Me.GetMailMergeDataAsync(pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView, Nothing)
		End Sub

		Public Overloads Sub GetMailMergeDataAsync(ByVal pAliases As String, ByVal pCorporateParentIds As String, ByVal pVendorIds As String, ByVal pOverrideFields As String, ByVal pOverrideFieldValues As String, ByVal pUseSingleTableView As Object, ByVal userState As Object)
			If (Me.GetMailMergeDataOperationCompleted Is Nothing) Then
				Me.GetMailMergeDataOperationCompleted = AddressOf Me.OnGetMailMergeDataOperationCompleted
			End If
			' InvokeAsync receives the six arguments in the same order as Invoke, and the cached
			' delegate routes the reply to OnGetMailMergeDataOperationCompleted.
			Me.InvokeAsync("GetMailMergeData", New Object() {pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView}, Me.GetMailMergeDataOperationCompleted, userState)
		End Sub

		Private Sub OnGetMailMergeDataOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetMailMergeDataCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The raised event carries the raw result array, so any typed reading of the
				' string result happens in the event argument class.
				RaiseEvent GetMailMergeDataCompleted(Me, New GetMailMergeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The two attributes are written as one comma-separated list with the extension attribute
		''' first. Attribute order has no effect, so this method is set up like the others.
		''' </summary>
		<CompressionSoapExtensionAttribute(), _
		System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDefaultFoodPackageReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function GetDefaultFoodPackageReportData() As String
			' The method takes no parameters, so it sends an empty argument array and reads the
			' String reply from slot 0.
			Dim results() As Object = Me.Invoke("GetDefaultFoodPackageReportData", New Object(-1) {})
			Return CType(results(0),String)
		End Function

		Public Function BeginGetDefaultFoodPackageReportData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("GetDefaultFoodPackageReportData", New Object(-1) {}, callback, asyncState)
		End Function

		Public Function EndGetDefaultFoodPackageReportData(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub GetDefaultFoodPackageReportDataAsync()
			Me.GetDefaultFoodPackageReportDataAsync(Nothing)
		End Sub

		Public Overloads Sub GetDefaultFoodPackageReportDataAsync(ByVal userState As Object)
			If (Me.GetDefaultFoodPackageReportDataOperationCompleted Is Nothing) Then
				Me.GetDefaultFoodPackageReportDataOperationCompleted = AddressOf Me.OnGetDefaultFoodPackageReportDataOperationCompleted
			End If
			' Same lazy delegate and empty argument array as the blocking form, reported through
			' GetDefaultFoodPackageReportDataCompleted.
			Me.InvokeAsync("GetDefaultFoodPackageReportData", New Object(-1) {}, Me.GetDefaultFoodPackageReportDataOperationCompleted, userState)
		End Sub

		Private Sub OnGetDefaultFoodPackageReportDataOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetDefaultFoodPackageReportDataCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetDefaultFoodPackageReportDataCompleted(Me, New GetDefaultFoodPackageReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The operation name keeps the spelling Occurence. The method name, the Invoke string and
		''' the SOAPAction must all match the service exactly, so changing the spelling on one side
		''' only breaks the call.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOccurence", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function DeleteOccurence(ByVal pOccurenceId As Integer) As String
			' pOccurenceId is boxed as the only argument, and the String reply is returned
			' unchanged.
			Dim results() As Object = Me.Invoke("DeleteOccurence", New Object() {pOccurenceId})
			Return CType(results(0),String)
		End Function

		Public Function BeginDeleteOccurence(ByVal pOccurenceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("DeleteOccurence", New Object() {pOccurenceId}, callback, asyncState)
		End Function

		Public Function EndDeleteOccurence(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub DeleteOccurenceAsync(ByVal pOccurenceId As Integer)
			Me.DeleteOccurenceAsync(pOccurenceId, Nothing)
		End Sub

		Public Overloads Sub DeleteOccurenceAsync(ByVal pOccurenceId As Integer, ByVal userState As Object)
			If (Me.DeleteOccurenceOperationCompleted Is Nothing) Then
				Me.DeleteOccurenceOperationCompleted = AddressOf Me.OnDeleteOccurenceOperationCompleted
			End If
			' The Async form sends the same one-element array and reports through
			' DeleteOccurenceCompleted.
			Me.InvokeAsync("DeleteOccurence", New Object() {pOccurenceId}, Me.DeleteOccurenceOperationCompleted, userState)
		End Sub

		Private Sub OnDeleteOccurenceOperationCompleted(ByVal arg As Object)
			If (Not (Me.DeleteOccurenceCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent DeleteOccurenceCompleted(Me, New DeleteOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Same binding, same spelling of Occurence in the method name, the Invoke string and the
		''' SOAPAction.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOccurenceAndActivities", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function GetOccurenceAndActivities(ByVal pOccurenceId As Integer) As String
			' Takes a single Integer id and returns the reply as one String.
			Dim results() As Object = Me.Invoke("GetOccurenceAndActivities", New Object() {pOccurenceId})
			Return CType(results(0),String)
		End Function

		Public Function BeginGetOccurenceAndActivities(ByVal pOccurenceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("GetOccurenceAndActivities", New Object() {pOccurenceId}, callback, asyncState)
		End Function

		Public Function EndGetOccurenceAndActivities(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		Public Overloads Sub GetOccurenceAndActivitiesAsync(ByVal pOccurenceId As Integer)
			Me.GetOccurenceAndActivitiesAsync(pOccurenceId, Nothing)
		End Sub

		Public Overloads Sub GetOccurenceAndActivitiesAsync(ByVal pOccurenceId As Integer, ByVal userState As Object)
			If (Me.GetOccurenceAndActivitiesOperationCompleted Is Nothing) Then
				Me.GetOccurenceAndActivitiesOperationCompleted = AddressOf Me.OnGetOccurenceAndActivitiesOperationCompleted
			End If
			' The cached delegate routes completion to
			' OnGetOccurenceAndActivitiesOperationCompleted, which raises the typed event only
			' when a handler is attached.
			Me.InvokeAsync("GetOccurenceAndActivities", New Object() {pOccurenceId}, Me.GetOccurenceAndActivitiesOperationCompleted, userState)
		End Sub

		Private Sub OnGetOccurenceAndActivitiesOperationCompleted(ByVal arg As Object)
			If (Not (Me.GetOccurenceAndActivitiesCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent GetOccurenceAndActivitiesCompleted(Me, New GetOccurenceAndActivitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' The binding follows the same pattern, with a SOAPAction ending in
		''' GetScheduledMonitoringVisits.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetScheduledMonitoringVisits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		<CompressionSoapExtensionAttribute()> _
		Public Function GetScheduledMonitoringVisits(ByVal pScheduleIds As String, ByVal pVendorIds As String) As String
			' pScheduleIds and pVendorIds are single strings, so the caller must pack any lists of
			' ids into text first. They are sent verbatim, schedules first and then vendors.
			Dim results() As Object = Me.Invoke("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds})
			Return CType(results(0),String)
		End Function

		Public Function BeginGetScheduledMonitoringVisits(ByVal pScheduleIds As String, ByVal pVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Uses the same two-slot order as the blocking call. Swapping the arguments would send
			' vendor ids where schedule ids are expected.
			Return Me.BeginInvoke("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds}, callback, asyncState)
		End Function

		''' <summary>
		''' Waits for the call to finish, rethrows any failure and returns the String in slot 0.
		''' </summary>
		Public Function EndGetScheduledMonitoringVisits(ByVal asyncResult As System.IAsyncResult) As String
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String)
		End Function

		''' <summary>
		''' Starts the call with no user state by forwarding Nothing as userState to the
		''' three-argument overload.
		''' </summary>
		Public Overloads Sub GetScheduledMonitoringVisitsAsync(ByVal pScheduleIds As String, ByVal pVendorIds As String)
			Me.GetScheduledMonitoringVisitsAsync(pScheduleIds, pVendorIds, Nothing)
		End Sub

	End Class

End Namespace
