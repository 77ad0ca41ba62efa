' Calls operations on a remote SOAP service for saving and fetching high risk analysis results,
' inventory audit records and invoices, audit include and exclude lists, user signature images,
' vendor communications, and audit visit summaries and reports. Most operations can be called in
' three ways: synchronously through Invoke, through a Begin/End pair using IAsyncResult, or
' through an Async method whose outcome arrives as a Completed event. GetInvAudit_Report is the
' exception and is called only synchronously. All routes for an operation name it by the same
' string, and the base SoapHttpClientProtocol matches that string to the attributed synchronous
' method to find the SOAP action, namespaces and parameter layout. The event route creates one
' callback delegate per operation on first use, stores it in a field and reuses it. Every reply is
' one string taken from the first slot of the returned object array.
Option Strict On
Option Explicit On


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sends xmlHRAR as the single child of a document/literal wrapped request to the
        ''' SaveHighRiskAnalysisResults action and blocks until the reply arrives. The attribute
        ''' list also applies CompressionSoapExtensionAttribute, so the SOAP extension configured by
        ''' that attribute takes part in this call's request and response processing. Each operation
        ''' below carries the same pair of attributes, in either order.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskAnalysisResults", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHighRiskAnalysisResults(ByVal xmlHRAR As String) As String
            ' Invoke serializes the argument array in the order the parameters are declared on
            ' this method, so the array must list the values exactly that way. A SOAP fault
            ' returned by the server surfaces here as a thrown exception rather than as a return
            ' value.
            Dim results() As Object = Me.Invoke("SaveHighRiskAnalysisResults", New Object() {xmlHRAR})
            ' Slot 0 of the returned array holds the operation's return value. Under Option Strict
            ' On the explicit CType is needed to narrow Object to String, and a Nothing reply
            ' comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The IAsyncResult must later be handed to
        ''' EndSaveHighRiskAnalysisResults, which is where the reply or any error is collected.
        ''' </summary>
        Public Function BeginSaveHighRiskAnalysisResults(ByVal xmlHRAR As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHighRiskAnalysisResults", New Object() {xmlHRAR}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits for the request begun above if it has not finished yet and rethrows any
        ''' failure of the call. Each Begin call therefore needs a matching End call on its own
        ''' IAsyncResult.
        ''' </summary>
        Public Function EndSaveHighRiskAnalysisResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based call with Nothing as its user state.
        ''' </summary>
        Public Overloads Sub SaveHighRiskAnalysisResultsAsync(ByVal xmlHRAR As String)
            Me.SaveHighRiskAnalysisResultsAsync(xmlHRAR, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on the first call and cached in the field, so later
        ''' calls reuse the same delegate. InvokeAsync captures the caller's synchronization
        ''' context, so the completion runs there, for example on the UI thread of a forms
        ''' application.
        ''' </summary>
        Public Overloads Sub SaveHighRiskAnalysisResultsAsync(ByVal xmlHRAR As String, ByVal userState As Object)
            If (Me.SaveHighRiskAnalysisResultsOperationCompleted Is Nothing) Then
                Me.SaveHighRiskAnalysisResultsOperationCompleted = AddressOf Me.OnSaveHighRiskAnalysisResultsOperationCompleted
            End If
            Me.InvokeAsync("SaveHighRiskAnalysisResults", New Object() {xmlHRAR}, Me.SaveHighRiskAnalysisResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call finishes. It checks the event's backing delegate first.
        ''' If nothing is subscribed, no event args are built and the outcome is dropped, including
        ''' any error or cancellation. Otherwise the untyped argument is cast to
        ''' InvokeCompletedEventArgs, and its results, error, cancelled flag and user state are
        ''' copied into the operation's own event args.
        ''' </summary>
        Private Sub OnSaveHighRiskAnalysisResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHighRiskAnalysisResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHighRiskAnalysisResultsCompleted(Me, New SaveHighRiskAnalysisResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Synchronous call to the SaveInventoryAuditfis action, sending xFIs as the one wrapped
        ''' element and returning the service's string reply. The action URI and namespaces are sent
        ''' exactly as written in this attribute, including the lower-case spelling of the operation
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditfis", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditfis(ByVal xFIs As String) As String
            ' The operation name string is how the base class looks up this method's SOAP
            ' metadata, so it has to stay identical to the method name. Renaming one without the
            ' other breaks the synchronous, Begin and Async routes alike.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditfis", New Object() {xFIs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same operation string as the synchronous call, so this route shares its
        ''' attribute-driven layout and compression extension.
        ''' </summary>
        Public Function BeginSaveInventoryAuditfis(ByVal xFIs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAuditfis", New Object() {xFIs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult has to come from BeginSaveInventoryAuditfis on this same proxy
        ''' instance.
        ''' </summary>
        Public Function EndSaveInventoryAuditfis(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditfisAsync(ByVal xFIs As String)
            Me.SaveInventoryAuditfisAsync(xFIs, Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller's userState passes through untouched to the completed event args. A caller
        ''' with several saves in flight can use it to tell their completions apart.
        ''' </summary>
        Public Overloads Sub SaveInventoryAuditfisAsync(ByVal xFIs As String, ByVal userState As Object)
            If (Me.SaveInventoryAuditfisOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditfisOperationCompleted = AddressOf Me.OnSaveInventoryAuditfisOperationCompleted
            End If
            Me.InvokeAsync("SaveInventoryAuditfis", New Object() {xFIs}, Me.SaveInventoryAuditfisOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same completion path as the high-risk handler: with no subscriber, the
        ''' outcome of the save is discarded without raising anything.
        ''' </summary>
        Private Sub OnSaveInventoryAuditfisOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryAuditfisCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditfisCompleted(Me, New SaveInventoryAuditfisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Posts the xIAIs string to the SaveInventoryAuditInvoices action and returns the reply
        ''' string. The value travels as element text, so any XML markup inside it is escaped by the
        ''' serializer rather than embedded as child elements.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditInvoices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveInventoryAuditInvoices(ByVal xIAIs As String) As String
            ' A one-element argument array matches the single declared parameter. Adding a
            ' parameter to the method means adding its value here, in the same position.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditInvoices", New Object() {xIAIs})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveInventoryAuditInvoices(ByVal xIAIs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAuditInvoices", New Object() {xIAIs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string the synchronous SaveInventoryAuditInvoices would return, or
        ''' throws the error the call ended with.
        ''' </summary>
        Public Function EndSaveInventoryAuditInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditInvoicesAsync(ByVal xIAIs As String)
            Me.SaveInventoryAuditInvoicesAsync(xIAIs, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAuditInvoicesAsync(ByVal xIAIs As String, ByVal userState As Object)
            ' The delegate check and assignment are not locked. Two threads starting their first
            ' call together may each create a delegate, but both point to the same handler.
            If (Me.SaveInventoryAuditInvoicesOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditInvoicesOperationCompleted = AddressOf Me.OnSaveInventoryAuditInvoicesOperationCompleted
            End If
            Me.InvokeAsync("SaveInventoryAuditInvoices", New Object() {xIAIs}, Me.SaveInventoryAuditInvoicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveInventoryAuditInvoicesCompleted only when a handler is attached. The cast
        ''' assumes the base class always passes InvokeCompletedEventArgs, which is what InvokeAsync
        ''' supplies.
        ''' </summary>
        Private Sub OnSaveInventoryAuditInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryAuditInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditInvoicesCompleted(Me, New SaveInventoryAuditInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches invoices for an Integer audit id. The value is boxed into the argument array and
        ''' written as an xsd int element, so it is limited to the Integer range and can never be
        ''' sent as absent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditInvoices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditInvoices(ByVal invAuditId As Integer) As String
            ' For example, invAuditId 42 is written as the text 42 inside the wrapped request
            ' element named for the operation.
            Dim results() As Object = Me.Invoke("GetInventoryAuditInvoices", New Object() {invAuditId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The integer id is boxed into the argument array just as on the synchronous route.
        ''' </summary>
        Public Function BeginGetInventoryAuditInvoices(ByVal invAuditId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInventoryAuditInvoices", New Object() {invAuditId}, callback, asyncState)
        End Function
        
        Public Function EndGetInventoryAuditInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInventoryAuditInvoicesAsync(ByVal invAuditId As Integer)
            Me.GetInventoryAuditInvoicesAsync(invAuditId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then queues the request with the id and the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub GetInventoryAuditInvoicesAsync(ByVal invAuditId As Integer, ByVal userState As Object)
            If (Me.GetInventoryAuditInvoicesOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditInvoicesOperationCompleted = AddressOf Me.OnGetInventoryAuditInvoicesOperationCompleted
            End If
            Me.InvokeAsync("GetInventoryAuditInvoices", New Object() {invAuditId}, Me.GetInventoryAuditInvoicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event args are built only when a handler is attached, so an unobserved failure of this
        ''' fetch goes unreported.
        ''' </summary>
        Private Sub OnGetInventoryAuditInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInventoryAuditInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryAuditInvoicesCompleted(Me, New GetInventoryAuditInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the audit id together with two strings, includeList and excludeList, as three
        ''' ordered child elements. A string passed as Nothing is serialized by leaving its element
        ''' out, so the service sees it as absent rather than empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_ChangeExcludeList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String) As String
            ' Argument order in this array is the wire order: id, include list, exclude list.
            ' Swapping the two strings would still compile and be sent without any warning.
            Dim results() As Object = Me.Invoke("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value array as the synchronous call, in the same order.
            Return Me.BeginInvoke("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList}, callback, asyncState)
        End Function
        
        Public Function EndGetInvAudit_ChangeExcludeList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all three values with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetInvAudit_ChangeExcludeListAsync(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String)
            Me.GetInvAudit_ChangeExcludeListAsync(invAuditID, includeList, excludeList, Nothing)
        End Sub
        
        Public Overloads Sub GetInvAudit_ChangeExcludeListAsync(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String, ByVal userState As Object)
            If (Me.GetInvAudit_ChangeExcludeListOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ChangeExcludeListOperationCompleted = AddressOf Me.OnGetInvAudit_ChangeExcludeListOperationCompleted
            End If
            ' The include and exclude strings are captured in a new array per call, so each
            ' pending request keeps the values it was started with.
            Me.InvokeAsync("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList}, Me.GetInvAudit_ChangeExcludeListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for the list change: the outcome reaches callers only through
        ''' GetInvAudit_ChangeExcludeListCompleted.
        ''' </summary>
        Private Sub OnGetInvAudit_ChangeExcludeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvAudit_ChangeExcludeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAudit_ChangeExcludeListCompleted(Me, New GetInvAudit_ChangeExcludeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uploads a signature for pUserID. pContents and pSHA512Hash are byte arrays written as
        ''' base64 text because of their XmlElementAttribute DataType, and pModifyUserId travels as
        ''' a plain string. Nothing in this method computes or compares the hash, so the bytes the
        ''' caller supplies are sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveUserSignature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveUserSignature(ByVal pUserID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pContents() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String) As String
            ' Base64 encoding makes each array about four thirds its raw size on the wire. For
            ' example, a 30,000-byte image becomes 40,000 characters of element text before the
            ' request is processed by the extension.
            Dim results() As Object = Me.Invoke("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin and Async overloads omit the base64Binary attributes. The serializer takes the
        ''' parameter layout from the synchronous SaveUserSignature, so the bytes are still base64
        ''' encoded on these routes.
        ''' </summary>
        Public Function BeginSaveUserSignature(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId}, callback, asyncState)
        End Function
        
        Public Function EndSaveUserSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveUserSignatureAsync(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String)
            Me.SaveUserSignatureAsync(pUserID, pContents, pSHA512Hash, pModifyUserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four values are passed in the declared order: user id, contents, hash, modifying
        ''' user id.
        ''' </summary>
        Public Overloads Sub SaveUserSignatureAsync(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String, ByVal userState As Object)
            If (Me.SaveUserSignatureOperationCompleted Is Nothing) Then
                Me.SaveUserSignatureOperationCompleted = AddressOf Me.OnSaveUserSignatureOperationCompleted
            End If
            Me.InvokeAsync("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId}, Me.SaveUserSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only a subscribed SaveUserSignatureCompleted handler learns whether the upload
        ''' succeeded.
        ''' </summary>
        Private Sub OnSaveUserSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUserSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveUserSignatureCompleted(Me, New SaveUserSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Requests signatures for pUserIDs, a single string, together with pLoadImageData, which
        ''' is typed as Object. Because that parameter is Object, the serializer writes the value
        ''' using its runtime type and tags the element with xsi:type. A type the serializer does
        ''' not know, such as an arbitrary class, makes the call fail before the request is sent.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetUserSignature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserSignature(ByVal pUserIDs As String, ByVal pLoadImageData As Object) As String
            ' Both values go in declaration order. The boxed pLoadImageData is passed through
            ' unchanged for the serializer to inspect.
            Dim results() As Object = Me.Invoke("GetUserSignature", New Object() {pUserIDs, pLoadImageData})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The pLoadImageData rules of the synchronous call apply here too, because the layout is
        ''' looked up by the same operation name.
        ''' </summary>
        Public Function BeginGetUserSignature(ByVal pUserIDs As String, ByVal pLoadImageData As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserSignature", New Object() {pUserIDs, pLoadImageData}, callback, asyncState)
        End Function
        
        Public Function EndGetUserSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUserSignatureAsync(ByVal pUserIDs As String, ByVal pLoadImageData As Object)
            Me.GetUserSignatureAsync(pUserIDs, pLoadImageData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use and queues the request with the caller's
        ''' state.
        ''' </summary>
        Public Overloads Sub GetUserSignatureAsync(ByVal pUserIDs As String, ByVal pLoadImageData As Object, ByVal userState As Object)
            If (Me.GetUserSignatureOperationCompleted Is Nothing) Then
                Me.GetUserSignatureOperationCompleted = AddressOf Me.OnGetUserSignatureOperationCompleted
            End If
            Me.InvokeAsync("GetUserSignature", New Object() {pUserIDs, pLoadImageData}, Me.GetUserSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The signature reply string reaches callers only through GetUserSignatureCompleted, and
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnGetUserSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserSignatureCompleted(Me, New GetUserSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation: the request body is just the empty wrapper element, and the
        ''' reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHasSignatureUserIDs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHasSignatureUserIDs() As String
            ' New Object(-1) {} is a zero-length array, because a VB array bound gives the upper
            ' index and -1 means no elements. An empty array, rather than Nothing, stands for an
            ' operation that takes no arguments.
            Dim results() As Object = Me.Invoke("GetHasSignatureUserIDs", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHasSignatureUserIDs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the synchronous route, so the request again
            ' carries only the wrapper element.
            Return Me.BeginInvoke("GetHasSignatureUserIDs", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHasSignatureUserIDs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHasSignatureUserIDsAsync()
            ' With no arguments to forward, only the Nothing user state is passed on.
            Me.GetHasSignatureUserIDsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetHasSignatureUserIDsAsync(ByVal userState As Object)
            If (Me.GetHasSignatureUserIDsOperationCompleted Is Nothing) Then
                Me.GetHasSignatureUserIDsOperationCompleted = AddressOf Me.OnGetHasSignatureUserIDsOperationCompleted
            End If
            ' The empty argument array is rebuilt on each call. The cached delegate is reused
            ' across calls.
            Me.InvokeAsync("GetHasSignatureUserIDs", New Object(-1) {}, Me.GetHasSignatureUserIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHasSignatureUserIDsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHasSignatureUserIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHasSignatureUserIDsCompleted(Me, New GetHasSignatureUserIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single string named xml to the SaveVendorCommunication action. As with the other
        ''' string parameters, markup in the value is escaped as text, not parsed into elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCommunication", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorCommunication(ByVal xml As String) As String
            ' Blocks the calling thread for the whole round trip. The Begin and Async routes below
            ' avoid that.
            Dim results() As Object = Me.Invoke("SaveVendorCommunication", New Object() {xml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveVendorCommunication(ByVal xml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorCommunication", New Object() {xml}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorCommunication(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVendorCommunicationAsync(ByVal xml As String)
            Me.SaveVendorCommunicationAsync(xml, Nothing)
        End Sub
        
        ''' <summary>
        ''' A completed event fires for each call started here. A caller that starts several sends
        ''' should give each its own userState to match replies to requests.
        ''' </summary>
        Public Overloads Sub SaveVendorCommunicationAsync(ByVal xml As String, ByVal userState As Object)
            If (Me.SaveVendorCommunicationOperationCompleted Is Nothing) Then
                Me.SaveVendorCommunicationOperationCompleted = AddressOf Me.OnSaveVendorCommunicationOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorCommunication", New Object() {xml}, Me.SaveVendorCommunicationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without a SaveVendorCommunicationCompleted subscriber, the outcome of the send is
        ''' discarded.
        ''' </summary>
        Private Sub OnSaveVendorCommunicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorCommunicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorCommunicationCompleted(Me, New SaveVendorCommunicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Loads a visit summary keyed by a vendorID string followed by an Integer InvAuditID. The
        ''' string is omitted from the request when it is Nothing, while the integer is always
        ''' written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadInventoryAuditVisitSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadInventoryAuditVisitSummary(ByVal vendorID As String, ByVal InvAuditID As Integer) As String
            ' The values are passed in declaration order, vendor id then audit id. Swapping them
            ' would not compile, because an Integer cannot take the String position under Option
            ' Strict.
            Dim results() As Object = Me.Invoke("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadInventoryAuditVisitSummary(ByVal vendorID As String, ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID}, callback, asyncState)
        End Function
        
        Public Function EndLoadInventoryAuditVisitSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadInventoryAuditVisitSummaryAsync(ByVal vendorID As String, ByVal InvAuditID As Integer)
            Me.LoadInventoryAuditVisitSummaryAsync(vendorID, InvAuditID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then queues the two-value request with the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub LoadInventoryAuditVisitSummaryAsync(ByVal vendorID As String, ByVal InvAuditID As Integer, ByVal userState As Object)
            If (Me.LoadInventoryAuditVisitSummaryOperationCompleted Is Nothing) Then
                Me.LoadInventoryAuditVisitSummaryOperationCompleted = AddressOf Me.OnLoadInventoryAuditVisitSummaryOperationCompleted
            End If
            Me.InvokeAsync("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID}, Me.LoadInventoryAuditVisitSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the summary event args from the invoke results only when a handler is attached.
        ''' </summary>
        Private Sub OnLoadInventoryAuditVisitSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadInventoryAuditVisitSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadInventoryAuditVisitSummaryCompleted(Me, New LoadInventoryAuditVisitSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches a report for an audit id through the synchronous route only, blocking until the
        ''' reply string arrives. The same compression extension and wrapped literal layout apply as
        ''' for the other operations.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_Report", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAudit_Report(ByVal InvAuditID As Integer) As String
            ' The Integer id is boxed as the single element of the argument array. A fault from
            ' the service is raised here as an exception.
            Dim results() As Object = Me.Invoke("GetInvAudit_Report", New Object() {InvAuditID})
            ' Returns the report exactly as the service sent it, or Nothing if the reply element
            ' was empty of content.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
