' Client-side calls to a remote vendor SOAP service, built on the framework's
' SoapHttpClientProtocol base class. Each remote operation comes in three calling styles, and all
' three pass the same operation name and a positional argument array to the base class. The
' synchronous form blocks and returns element 0 of the result array. The Begin/End pair follows
' the IAsyncResult pattern, so End must be given the object that the matching Begin returned. The
' ...Async overloads use the event-based pattern: each creates its completion delegate once, keeps
' it in an instance field for later calls, and raises that operation's Completed event only while
' a handler is attached.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginVendorReportPeerGroupPriceOverride(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking. The array order must match the operation's
            ' parameter order, because the base class serializes the values by position against
            ' the metadata declared for the named method. The returned IAsyncResult is the only
            ' handle for collecting the answer, and the callback may run on a thread other than
            ' the caller's.
            Return Me.BeginInvoke("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorReportPeerGroupPriceOverride(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call to finish if it is still running. A SOAP fault or
            ' transport error from the call is rethrown here, not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value is element 0 of the results array. CType on a Nothing element
            ' yields Nothing for String, so callers should allow for Nothing as well as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPriceOverrideAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            ' Passing Nothing as userState leaves the call anonymous. It can run alongside other
            ' anonymous calls, but CancelAsync cannot single it out later.
            Me.VendorReportPeerGroupPriceOverrideAsync(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPriceOverrideAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' The delegate is created on first use and stored in the instance field, so later
            ' calls reuse it instead of allocating a new one each time.
            If (Me.VendorReportPeerGroupPriceOverrideOperationCompleted Is Nothing) Then
                Me.VendorReportPeerGroupPriceOverrideOperationCompleted = AddressOf Me.OnVendorReportPeerGroupPriceOverrideOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' delegate is posted back to it, for example to the UI thread of a forms application.
            ' A userState other than Nothing must differ from the userState of every call still
            ' pending on this instance.
            Me.InvokeAsync("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportPeerGroupPriceOverrideOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished async call. The base class passes an
        ''' InvokeCompletedEventArgs that carries the result array, any error and the cancel flag,
        ''' so failures arrive here as data rather than as exceptions.
        ''' </summary>
        Private Sub OnVendorReportPeerGroupPriceOverrideOperationCompleted(ByVal arg As Object)
            ' VendorReportPeerGroupPriceOverrideCompletedEvent is the hidden delegate field that
            ' Visual Basic generates for the event. Testing it skips building event args when no
            ' handler is attached, and in that case the outcome of the call, including any error,
            ' is dropped.
            If (Not (Me.VendorReportPeerGroupPriceOverrideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values go through unchanged, so the handler sees exactly the result,
                ' error, cancel flag and user state that the base class produced.
                RaiseEvent VendorReportPeerGroupPriceOverrideCompleted(Me, New VendorReportPeerGroupPriceOverrideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/VendorReportPeerGroupPricing", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function VendorReportPeerGroupPricing(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' Blocks the calling thread for the whole round trip. The attribute above fixes the
            ' SOAP action, the namespaces and the CompressionSoapExtension for this operation
            ' name, and the Begin and Async variants reach the same metadata because they pass the
            ' same name string. A server fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView})
            ' A server that returns no value gives Nothing here, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorReportPeerGroupPricing(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same four arguments as the synchronous call, plus a callback and a
            ' caller-chosen asyncState. The asyncState comes back unchanged on the AsyncState
            ' property of the returned IAsyncResult.
            Return Me.BeginInvoke("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorReportPeerGroupPricing(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginVendorReportPeerGroupPricing. Calling
            ' this before the call completes blocks until it does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPricingAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            ' Passes Nothing as userState, so this call cannot be cancelled on its own.
            Me.VendorReportPeerGroupPricingAsync(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPricingAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' Wiring the delegate lazily means an instance that never makes an event-based call
            ' for this operation never allocates a delegate for it.
            If (Me.VendorReportPeerGroupPricingOperationCompleted Is Nothing) Then
                Me.VendorReportPeerGroupPricingOperationCompleted = AddressOf Me.OnVendorReportPeerGroupPricingOperationCompleted
            End If
            ' The arguments travel in the same order as in the synchronous call. pStartDate,
            ' pEndDate and pUseSingleTableView are typed Object, so whatever value is passed,
            ' Nothing included, goes to the serializer as given.
            Me.InvokeAsync("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportPeerGroupPricingOperationCompleted, userState)
        End Sub
        
        Private Sub OnVendorReportPeerGroupPricingOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result of this call and any Error it carries are
            ' discarded without notice.
            If (Not (Me.VendorReportPeerGroupPricingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the context that InvokeAsync captured, so a handler there
                ' can touch that context's objects directly.
                RaiseEvent VendorReportPeerGroupPricingCompleted(Me, New VendorReportPeerGroupPricingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/SaveLogo", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveLogo(ByVal pLogoID As String, ByVal pDescription As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pContents() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String) As String
            ' pContents and pSHA512Hash go on the wire as base64 text, as the XmlElement
            ' attributes on the parameters declare; for example, 3 bytes become 4 characters. This
            ' method neither computes nor compares the hash; it only forwards both arrays.
            Dim results() As Object = Me.Invoke("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveLogo(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This form has no base64Binary attributes of its own but produces the same message,
            ' because the serializer takes the layout from the metadata of the method named in the
            ' string.
            Return Me.BeginInvoke("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveLogo(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the save is rethrown here, so code that only calls Begin never sees
            ' the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the response has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String)
            ' Delegates to the overload that takes a userState and passes Nothing for it.
            Me.SaveLogoAsync(pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String, ByVal userState As Object)
            ' Once this field is set, it stays set for the lifetime of the instance and is shared
            ' by every later SaveLogoAsync call.
            If (Me.SaveLogoOperationCompleted Is Nothing) Then
                Me.SaveLogoOperationCompleted = AddressOf Me.OnSaveLogoOperationCompleted
            End If
            ' The byte arrays are referenced by the argument array rather than serialized at once.
            ' If the caller changes them before the request is written, the changed bytes may be
            ' sent.
            Me.InvokeAsync("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId}, Me.SaveLogoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into a SaveLogoCompletedEventArgs for this
        ''' operation.
        ''' </summary>
        Private Sub OnSaveLogoOperationCompleted(ByVal arg As Object)
            ' SaveLogoCompletedEvent is the event's generated backing field; it is Nothing while
            ' no handler is attached.
            If (Not (Me.SaveLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on rather than thrown, so a handler must check
                ' them before trusting the results.
                RaiseEvent SaveLogoCompleted(Me, New SaveLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/GetLogo", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetLogo(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object) As String
            ' pLoadImageData and pUseSingleTableView are Object parameters, so Nothing, a Boolean
            ' or any other value is handed to the serializer exactly as received.
            Dim results() As Object = Me.Invoke("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLogo(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same three positional arguments as the synchronous GetLogo.
            Return Me.BeginInvoke("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLogo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 of the result array; it is Nothing when the response carries no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLogoAsync(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object)
            ' Makes the call anonymous by passing Nothing as userState.
            Me.GetLogoAsync(pLogoIDs, pLoadImageData, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLogoAsync(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            If (Me.GetLogoOperationCompleted Is Nothing) Then
                Me.GetLogoOperationCompleted = AddressOf Me.OnGetLogoOperationCompleted
            End If
            ' Posts OnGetLogoOperationCompleted back to the caller's synchronization context when
            ' the response arrives.
            Me.InvokeAsync("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView}, Me.GetLogoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLogoOperationCompleted(ByVal arg As Object)
            ' Skips all work when GetLogoCompleted has no handlers.
            If (Not (Me.GetLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLogoCompleted(Me, New GetLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/DeleteLogo", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteLogo(ByVal pLogoIDs As String) As String
            ' The single argument still has to travel in an Object array, because the base class
            ' takes positional arguments only.
            Dim results() As Object = Me.Invoke("DeleteLogo", New Object() {pLogoIDs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteLogo(ByVal pLogoIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the server; it only comes back on the IAsyncResult.
            Return Me.BeginInvoke("DeleteLogo", New Object() {pLogoIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteLogo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing if the server sent no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteLogoAsync(ByVal pLogoIDs As String)
            Me.DeleteLogoAsync(pLogoIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteLogoAsync(ByVal pLogoIDs As String, ByVal userState As Object)
            ' Created once per instance and reused by every later DeleteLogoAsync call.
            If (Me.DeleteLogoOperationCompleted Is Nothing) Then
                Me.DeleteLogoOperationCompleted = AddressOf Me.OnDeleteLogoOperationCompleted
            End If
            ' Two calls pending at the same time with the same userState other than Nothing are
            ' not allowed on one instance, while calls with Nothing may overlap.
            Me.InvokeAsync("DeleteLogo", New Object() {pLogoIDs}, Me.DeleteLogoOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteLogoOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the raw result array and status, wrapped in
                ' DeleteLogoCompletedEventArgs.
                RaiseEvent DeleteLogoCompleted(Me, New DeleteLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/GetCommRequestURL", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetCommRequestURL(ByVal processName As String) As String
            ' processName is forwarded unchanged. Any interpretation of it, and of the returned
            ' string, happens on the server.
            Dim results() As Object = Me.Invoke("GetCommRequestURL", New Object() {processName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCommRequestURL(ByVal processName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetCommRequestURL without blocking; pair it with EndGetCommRequestURL.
            Return Me.BeginInvoke("GetCommRequestURL", New Object() {processName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCommRequestURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the response has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCommRequestURLAsync(ByVal processName As String)
            Me.GetCommRequestURLAsync(processName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCommRequestURLAsync(ByVal processName As String, ByVal userState As Object)
            ' The delegate is allocated lazily, on the first event-based call.
            If (Me.GetCommRequestURLOperationCompleted Is Nothing) Then
                Me.GetCommRequestURLOperationCompleted = AddressOf Me.OnGetCommRequestURLOperationCompleted
            End If
            ' The completion is delivered on the synchronization context that was current when
            ' this line ran.
            Me.InvokeAsync("GetCommRequestURL", New Object() {processName}, Me.GetCommRequestURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCommRequestURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommRequestURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommRequestURLCompleted(Me, New GetCommRequestURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/GetMailMergeFields", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetMailMergeFields(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object) As String
            ' The three permission parameters are typed Object, so callers can pass Nothing as
            ' well as a Boolean, and each value is serialized as given.
            Dim results() As Object = Me.Invoke("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMailMergeFields(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must stay pUserId, then the three flags, matching the synchronous
            ' method.
            Return Me.BeginInvoke("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMailMergeFields(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the server is rethrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMailMergeFieldsAsync(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object)
            Me.GetMailMergeFieldsAsync(pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMailMergeFieldsAsync(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal userState As Object)
            ' The delegate is reused by all later GetMailMergeFieldsAsync calls on this instance.
            If (Me.GetMailMergeFieldsOperationCompleted Is Nothing) Then
                Me.GetMailMergeFieldsOperationCompleted = AddressOf Me.OnGetMailMergeFieldsOperationCompleted
            End If
            Me.InvokeAsync("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, Me.GetMailMergeFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMailMergeFieldsOperationCompleted(ByVal arg As Object)
            ' When nobody handles GetMailMergeFieldsCompleted, the completed result is discarded.
            If (Not (Me.GetMailMergeFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMailMergeFieldsCompleted(Me, New GetMailMergeFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/GetVendorOnlineApplicationParamet" & _
            "ers", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetVendorOnlineApplicationParameters() As System.Data.DataSet
            ' New Object(-1) {} declares upper bound -1, which gives a zero-length array for an
            ' operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetVendorOnlineApplicationParameters", New Object(-1) {})
            ' The DataSet is rebuilt on this side from the XML response; CType only casts the
            ' reference, so a Nothing result stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorOnlineApplicationParameters(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used, with only the callback and state added.
            Return Me.BeginInvoke("GetVendorOnlineApplicationParameters", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorOnlineApplicationParameters(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any failure; otherwise element 0 is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorOnlineApplicationParametersAsync()
            ' Passes Nothing as userState, so the call cannot be singled out for cancellation.
            Me.GetVendorOnlineApplicationParametersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorOnlineApplicationParametersAsync(ByVal userState As Object)
            If (Me.GetVendorOnlineApplicationParametersOperationCompleted Is Nothing) Then
                Me.GetVendorOnlineApplicationParametersOperationCompleted = AddressOf Me.OnGetVendorOnlineApplicationParametersOperationCompleted
            End If
            ' Raises nothing when the call completes unless a handler is attached to
            ' GetVendorOnlineApplicationParametersCompleted.
            Me.InvokeAsync("GetVendorOnlineApplicationParameters", New Object(-1) {}, Me.GetVendorOnlineApplicationParametersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorOnlineApplicationParametersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorOnlineApplicationParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check Error and Cancelled before using the DataSet result.
                RaiseEvent GetVendorOnlineApplicationParametersCompleted(Me, New GetVendorOnlineApplicationParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorServices/SetVendorOnlineApplicationParamet" & _
            "ers", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorServices", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SetVendorOnlineApplicationParameters(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String) As Boolean
            ' ChangesDS is serialized whole as XML into the request, so its size drives the size
            ' of the message. modifyUserID is sent alongside it.
            Dim results() As Object = Me.Invoke("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID})
            ' CType(Nothing, Boolean) yields False, so a missing return value reads the same as a
            ' False answer from the server.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSetVendorOnlineApplicationParameters(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' ChangesDS is referenced, not copied, by the argument array. Changing it before the
            ' request is written can change what gets sent.
            Return Me.BeginInvoke("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetVendorOnlineApplicationParameters(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Boolean conversion as the synchronous call applies, so Nothing becomes
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetVendorOnlineApplicationParametersAsync(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String)
            ' Passes Nothing as userState, so this call cannot be cancelled on its own.
            Me.SetVendorOnlineApplicationParametersAsync(ChangesDS, modifyUserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetVendorOnlineApplicationParametersAsync(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String, ByVal userState As Object)
            ' As with the other operations, the delegate is created on first use and kept in the
            ' instance field.
            If (Me.SetVendorOnlineApplicationParametersOperationCompleted Is Nothing) Then
                Me.SetVendorOnlineApplicationParametersOperationCompleted = AddressOf Me.OnSetVendorOnlineApplicationParametersOperationCompleted
            End If
            ' Completion is posted through the stored delegate to the caller's synchronization
            ' context, with userState identifying this call.
            Me.InvokeAsync("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID}, Me.SetVendorOnlineApplicationParametersOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
