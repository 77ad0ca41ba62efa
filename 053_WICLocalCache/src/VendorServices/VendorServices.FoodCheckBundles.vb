' Wraps each remote operation of a SOAP web service in up to three calling styles: a blocking
' call, a Begin/End pair built on IAsyncResult, and an event-based Async call that reports back
' through a Completed event. Every style hands the SOAP base class the same operation name string
' and an argument array in the same order, so all three send the same request. The Async style
' keeps one completion delegate per operation in a field that is created on first use. That
' delegate turns the base class's InvokeCompletedEventArgs into an operation-specific args object
' and raises the matching event. Most operations take or return XML as plain strings, so the XML
' content is neither parsed nor checked here.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Completion handlers then get
        ''' Nothing back and cannot use it to tell this call apart from other pending ones.
        ''' </summary>
        Public Overloads Sub DeleteFoodDistributionItemAsync(ByVal foodDistributionItemXml As String)
            Me.DeleteFoodDistributionItemAsync(foodDistributionItemXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the delete without blocking. The outcome arrives only through the
        ''' DeleteFoodDistributionItemCompleted event, and nothing is returned to the caller here.
        ''' </summary>
        Public Overloads Sub DeleteFoodDistributionItemAsync(ByVal foodDistributionItemXml As String, ByVal userState As Object)
            ' The completion delegate is built once and cached in the field. Later calls reuse it,
            ' so repeated async calls do not allocate a new delegate each time.
            If (Me.DeleteFoodDistributionItemOperationCompleted Is Nothing) Then
                Me.DeleteFoodDistributionItemOperationCompleted = AddressOf Me.OnDeleteFoodDistributionItemOperationCompleted
            End If
            ' The operation name must match a method on this class that carries the SOAP metadata,
            ' because the base class looks up the request layout by that name. The array order
            ' must match that method's parameter order.
            Me.InvokeAsync("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml}, Me.DeleteFoodDistributionItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether it succeeded, failed or was cancelled. A failure
        ''' is not thrown here; it travels in the Error property of the args given to the event.
        ''' </summary>
        Private Sub OnDeleteFoodDistributionItemOperationCompleted(ByVal arg As Object)
            ' DeleteFoodDistributionItemCompletedEvent is the backing field VB creates for the
            ' event. When no handler is attached, the result is dropped without raising anything.
            If (Not (Me.DeleteFoodDistributionItemCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs as the Object argument,
                ' so this cast relies on that type and would throw on anything else.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded unread. The event-args type decides how to expose it, and
                ' reading a result from a failed call is left to that type.
                RaiseEvent DeleteFoodDistributionItemCompleted(Me, New DeleteFoodDistributionItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action URI and the request and response namespaces have to match what the
        ''' service publishes, or the server will not recognise the call. Wrapped literal style puts
        ''' the parameters inside one element named after the operation. The compression attribute
        ''' adds its own extension to this method's message handling, and the Begin and Async
        ''' variants reach these attributes through the same operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodDistributionItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodDistributionItem(ByVal foodDistributionItemXml As String) As String
            ' Blocks until the response arrives. Transport errors and SOAP faults come back as
            ' exceptions thrown from Invoke rather than as a return value.
            Dim results() As Object = Me.Invoke("SaveFoodDistributionItem", New Object() {foodDistributionItemXml})
            ' The single return value sits at index 0. CType yields Nothing if the service
            ' returned nothing, and throws InvalidCastException if the value is not a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult must later be passed to EndSaveFoodDistributionItem, which is
        ''' the only way to collect the string result. The callback, if given, runs when the
        ''' response is ready.
        ''' </summary>
        Public Function BeginSaveFoodDistributionItem(ByVal foodDistributionItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodDistributionItem", New Object() {foodDistributionItemXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call has not finished yet. Any failure from the request is thrown here
        ''' rather than in the Begin method.
        ''' </summary>
        Public Function EndSaveFoodDistributionItem(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginSaveFoodDistributionItem on this same client
            ' instance; passing one from another call gives the wrong result or fails.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion handlers cannot use userState to distinguish
        ''' this call from others.
        ''' </summary>
        Public Overloads Sub SaveFoodDistributionItemAsync(ByVal foodDistributionItemXml As String)
            Me.SaveFoodDistributionItemAsync(foodDistributionItemXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate caching as the other Async methods, built on this operation's own
        ''' field and handler.
        ''' </summary>
        Public Overloads Sub SaveFoodDistributionItemAsync(ByVal foodDistributionItemXml As String, ByVal userState As Object)
            If (Me.SaveFoodDistributionItemOperationCompleted Is Nothing) Then
                Me.SaveFoodDistributionItemOperationCompleted = AddressOf Me.OnSaveFoodDistributionItemOperationCompleted
            End If
            ' Results are delivered only to SaveFoodDistributionItemCompleted handlers, which read
            ' the returned string from their args.
            Me.InvokeAsync("SaveFoodDistributionItem", New Object() {foodDistributionItemXml}, Me.SaveFoodDistributionItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cast and the check for attached handlers mirror the other completion methods. Here
        ''' the args are wrapped in SaveFoodDistributionItemCompletedEventArgs, which carries the
        ''' string result.
        ''' </summary>
        Private Sub OnSaveFoodDistributionItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodDistributionItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodDistributionItemCompleted(Me, New SaveFoodDistributionItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the Save and Delete operations, this one takes an Integer id rather than an XML
        ''' string. The Integer is boxed into the argument array and serialized as an XML number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodCheckBundle(ByVal returnedCheckBundleId As Integer) As String
            ' For example, GetFoodCheckBundle(42) sends a request whose single parameter has the
            ' value 42 and returns the string the service sends back.
            Dim results() As Object = Me.Invoke("GetFoodCheckBundle", New Object() {returnedCheckBundleId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The id is captured in the argument array when this method runs, so changing the caller's
        ''' variable afterwards does not affect the request.
        ''' </summary>
        Public Function BeginGetFoodCheckBundle(ByVal returnedCheckBundleId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodCheckBundle", New Object() {returnedCheckBundleId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodCheckBundle(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault raised on the server surfaces as an exception from EndInvoke, so callers
            ' should handle errors around this call rather than around the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodCheckBundleAsync(ByVal returnedCheckBundleId As Integer)
            Me.GetFoodCheckBundleAsync(returnedCheckBundleId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result string arrives through GetFoodCheckBundleCompleted. Reading it from the args
        ''' of a failed call is governed by that args type.
        ''' </summary>
        Public Overloads Sub GetFoodCheckBundleAsync(ByVal returnedCheckBundleId As Integer, ByVal userState As Object)
            If (Me.GetFoodCheckBundleOperationCompleted Is Nothing) Then
                Me.GetFoodCheckBundleOperationCompleted = AddressOf Me.OnGetFoodCheckBundleOperationCompleted
            End If
            ' The argument array is built anew on each call, so concurrent Async calls with
            ' different ids do not share request data.
            Me.InvokeAsync("GetFoodCheckBundle", New Object() {returnedCheckBundleId}, Me.GetFoodCheckBundleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodCheckBundleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodCheckBundleCompleted(Me, New GetFoodCheckBundleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes four parameters, and their names and order must agree with the
        ''' service's contract, because wrapped style serializes each one as a child element under
        ''' the operation element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodCheckBundle(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date) As String
            ' Array order (XML, event type, description, start date) must match the parameter
            ' order of this method, because the base class pairs values to parameters by position.
            Dim results() As Object = Me.Invoke("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same four values as the blocking call, followed by the callback and a state object that
        ''' comes back on the IAsyncResult.
        ''' </summary>
        Public Function BeginSaveFoodCheckBundle(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String that the blocking SaveFoodCheckBundle would have returned for
        ''' the same request.
        ''' </summary>
        Public Function EndSaveFoodCheckBundle(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all four values unchanged and supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveFoodCheckBundleAsync(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date)
            Me.SaveFoodCheckBundleAsync(foodCheckBundleXml, eventType, description, startDate, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodCheckBundleAsync(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date, ByVal userState As Object)
            If (Me.SaveFoodCheckBundleOperationCompleted Is Nothing) Then
                Me.SaveFoodCheckBundleOperationCompleted = AddressOf Me.OnSaveFoodCheckBundleOperationCompleted
            End If
            ' The four-value array has to stay in the same order as in the blocking and Begin
            ' methods, or the server receives the values under the wrong parameter names.
            Me.InvokeAsync("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate}, Me.SaveFoodCheckBundleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveFoodCheckBundleCompleted only when handlers are attached, with the string
        ''' result and any error wrapped in SaveFoodCheckBundleCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveFoodCheckBundleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodCheckBundleCompleted(Me, New SaveFoodCheckBundleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns nothing, so the synchronous method is a Sub and the calling
        ''' pattern differs from the others: there is no result to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteReturnedCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteReturnedCheckBundle(ByVal foodCheckBundlesXml As String)
            ' The return array from Invoke is discarded. The call's only visible outcome is that
            ' it finishes normally or throws.
            Me.Invoke("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml})
        End Sub
        
        Public Function BeginDeleteReturnedCheckBundle(ByVal foodCheckBundlesXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still must be called to finish the Begin call and to surface any error, even though
        ''' there is no value to return.
        ''' </summary>
        Public Sub EndDeleteReturnedCheckBundle(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState, like the other convenience overloads.
        ''' </summary>
        Public Overloads Sub DeleteReturnedCheckBundleAsync(ByVal foodCheckBundlesXml As String)
            Me.DeleteReturnedCheckBundleAsync(foodCheckBundlesXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteReturnedCheckBundleAsync(ByVal foodCheckBundlesXml As String, ByVal userState As Object)
            If (Me.DeleteReturnedCheckBundleOperationCompleted Is Nothing) Then
                Me.DeleteReturnedCheckBundleOperationCompleted = AddressOf Me.OnDeleteReturnedCheckBundleOperationCompleted
            End If
            ' Uses the same operation name as the blocking call so the base class finds the same
            ' SOAP metadata.
            Me.InvokeAsync("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml}, Me.DeleteReturnedCheckBundleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReturnedCheckBundleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteReturnedCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because there is no result, the plain AsyncCompletedEventArgs is raised instead
                ' of a custom args type, and invokeArgs.Results is not passed on.
                RaiseEvent DeleteReturnedCheckBundleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer owner id and returns a String from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeletePartnershipOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeletePartnershipOwner(ByVal ownerid As Integer) As String
            Dim results() As Object = Me.Invoke("DeletePartnershipOwner", New Object() {ownerid})
            ' The returned String is passed back exactly as the service sent it, and it is Nothing
            ' if the response had no value.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeletePartnershipOwner(ByVal ownerid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeletePartnershipOwner", New Object() {ownerid}, callback, asyncState)
        End Function
        
        Public Function EndDeletePartnershipOwner(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the id with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeletePartnershipOwnerAsync(ByVal ownerid As Integer)
            Me.DeletePartnershipOwnerAsync(ownerid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate creation as elsewhere, then an asynchronous send of the single boxed id.
        ''' </summary>
        Public Overloads Sub DeletePartnershipOwnerAsync(ByVal ownerid As Integer, ByVal userState As Object)
            If (Me.DeletePartnershipOwnerOperationCompleted Is Nothing) Then
                Me.DeletePartnershipOwnerOperationCompleted = AddressOf Me.OnDeletePartnershipOwnerOperationCompleted
            End If
            Me.InvokeAsync("DeletePartnershipOwner", New Object() {ownerid}, Me.DeletePartnershipOwnerOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePartnershipOwnerOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletePartnershipOwnerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeletePartnershipOwnerCompletedEventArgs receives the raw Results array together
                ' with the error, cancellation and user state of this call.
                RaiseEvent DeletePartnershipOwnerCompleted(Me, New DeletePartnershipOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name CorporateParentID starts with a capital letter, and with wrapped
        ''' style that name becomes the XML element name. Renaming it changes the request the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteCorporateParent(ByVal CorporateParentID As Integer) As String
            Dim results() As Object = Me.Invoke("DeleteCorporateParent", New Object() {CorporateParentID})
            ' Same result handling as the other string operations: index 0, cast to String.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteCorporateParent(ByVal CorporateParentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteCorporateParent", New Object() {CorporateParentID}, callback, asyncState)
        End Function
        
        Public Function EndDeleteCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteCorporateParentAsync(ByVal CorporateParentID As Integer)
            Me.DeleteCorporateParentAsync(CorporateParentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate field is specific to this operation, so its handler never
        ''' receives completions from other operations.
        ''' </summary>
        Public Overloads Sub DeleteCorporateParentAsync(ByVal CorporateParentID As Integer, ByVal userState As Object)
            If (Me.DeleteCorporateParentOperationCompleted Is Nothing) Then
                Me.DeleteCorporateParentOperationCompleted = AddressOf Me.OnDeleteCorporateParentOperationCompleted
            End If
            Me.InvokeAsync("DeleteCorporateParent", New Object() {CorporateParentID}, Me.DeleteCorporateParentOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCorporateParentOperationCompleted(ByVal arg As Object)
            ' The cast relies on the base class always passing InvokeCompletedEventArgs to this
            ' callback.
            If (Not (Me.DeleteCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCorporateParentCompleted(Me, New DeleteCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The misspelled operation name is part of the SOAP action and the element names, so it
        ''' has to stay spelled exactly as the service publishes it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOutstandingApplicaitonListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOutstandingApplicaitonListItems() As String
            ' New Object(-1) {} is an empty array with upper bound -1, meaning the operation sends
            ' no parameters, only the wrapper element.
            Dim results() As Object = Me.Invoke("GetOutstandingApplicaitonListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOutstandingApplicaitonListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is still required; passing Nothing instead of an empty
            ' array would not describe a call with zero parameters.
            Return Me.BeginInvoke("GetOutstandingApplicaitonListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetOutstandingApplicaitonListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOutstandingApplicaitonListItemsAsync()
            Me.GetOutstandingApplicaitonListItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Only userState varies between calls, so handlers that need to tell overlapping requests
        ''' apart must pass distinct state objects.
        ''' </summary>
        Public Overloads Sub GetOutstandingApplicaitonListItemsAsync(ByVal userState As Object)
            If (Me.GetOutstandingApplicaitonListItemsOperationCompleted Is Nothing) Then
                Me.GetOutstandingApplicaitonListItemsOperationCompleted = AddressOf Me.OnGetOutstandingApplicaitonListItemsOperationCompleted
            End If
            ' The operation name string here must use the same spelling as the method and the SOAP
            ' action.
            Me.InvokeAsync("GetOutstandingApplicaitonListItems", New Object(-1) {}, Me.GetOutstandingApplicaitonListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOutstandingApplicaitonListItemsOperationCompleted(ByVal arg As Object)
            ' Wraps the result in GetOutstandingApplicaitonListItemsCompletedEventArgs and raises
            ' the event only when a handler is attached.
            If (Not (Me.GetOutstandingApplicaitonListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOutstandingApplicaitonListItemsCompleted(Me, New GetOutstandingApplicaitonListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range as two Date values. This code does not check that fromDate comes
        ''' before toDate; both are sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorComplaintReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorComplaintReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The two dates are serialized in array order, fromDate first and then toDate,
            ' matching the parameter order.
            Dim results() As Object = Me.Invoke("GetVendorComplaintReportListItems", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorComplaintReportListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorComplaintReportListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorComplaintReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both dates with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVendorComplaintReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetVendorComplaintReportListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorComplaintReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorComplaintReportListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorComplaintReportListItemsOperationCompleted = AddressOf Me.OnGetVendorComplaintReportListItemsOperationCompleted
            End If
            ' Sends the date pair without blocking, and the result comes back through
            ' GetVendorComplaintReportListItemsCompleted.
            Me.InvokeAsync("GetVendorComplaintReportListItems", New Object() {fromDate, toDate}, Me.GetVendorComplaintReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorComplaintReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorComplaintReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorComplaintReportListItemsCompleted(Me, New GetVendorComplaintReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-date pattern as the complaint report operation, but it targets a different SOAP
        ''' action and returns its own string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonitoringReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorMonitoringReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            Dim results() As Object = Me.Invoke("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate})
            ' Returns the service's string as is, with no parsing or checks in this client.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorMonitoringReportListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorMonitoringReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorMonitoringReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetVendorMonitoringReportListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is cached the first time and reused for every later call made
        ''' through this overload.
        ''' </summary>
        Public Overloads Sub GetVendorMonitoringReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorMonitoringReportListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorMonitoringReportListItemsOperationCompleted = AddressOf Me.OnGetVendorMonitoringReportListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate}, Me.GetVendorMonitoringReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonitoringReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorMonitoringReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown on this path. Handlers must check the Error property of
                ' the args before reading the result.
                RaiseEvent GetVendorMonitoringReportListItemsCompleted(Me, New GetVendorMonitoringReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless operation that returns a String. The request carries only the empty
        ''' wrapper element for GetAllUPCsWithDI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllUPCsWithDI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllUPCsWithDI() As String
            ' The empty argument array means no values are sent, and the whole response value is
            ' read from index 0.
            Dim results() As Object = Me.Invoke("GetAllUPCsWithDI", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllUPCsWithDI(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllUPCsWithDI", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetAllUPCsWithDI, and it blocks until
        ''' that call completes.
        ''' </summary>
        Public Function EndGetAllUPCsWithDI(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllUPCsWithDIAsync()
            ' Passes Nothing as the only argument, which selects the userState overload with no
            ' state to return to handlers.
            Me.GetAllUPCsWithDIAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllUPCsWithDIAsync(ByVal userState As Object)
            If (Me.GetAllUPCsWithDIOperationCompleted Is Nothing) Then
                ' The delegate is created once, on the first Async call, and stays cached in the
                ' field for the lifetime of the client instance.
                Me.GetAllUPCsWithDIOperationCompleted = AddressOf Me.OnGetAllUPCsWithDIOperationCompleted
            End If
            Me.InvokeAsync("GetAllUPCsWithDI", New Object(-1) {}, Me.GetAllUPCsWithDIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllUPCsWithDIOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllUPCsWithDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last completion path follows the same pattern as the others: it raises the
                ' event only when a handler is attached, and otherwise the result is dropped.
                RaiseEvent GetAllUPCsWithDICompleted(Me, New GetAllUPCsWithDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
