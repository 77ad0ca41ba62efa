' Calls remote SOAP operations for logos, mail-merge fields, a communication-request URL, vendor
' online-application parameters and vendor search, each offered as a blocking call, as a Begin/End
' pair and in event-based Async form, all built on the SoapHttpClientProtocol plumbing of this
' partial class. The synchronous method of an operation carries its SOAP action, namespaces and
' literal wrapped binding. The Begin/End and Async forms reuse that metadata because the base
' class looks the operation up by the name string they pass. Arguments travel as an object array
' in declared parameter order, and replies come back as an object array whose first element is the
' return value. The Async forms lazily cache a completion delegate in a per-operation field, and
' the private On…OperationCompleted handlers repackage the base class's InvokeCompletedEventArgs
' into each operation's own event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Runs as the completion callback of the VendorReportPeerGroupPricing async call after the
        ''' base class finishes the request. The base class passes its InvokeCompletedEventArgs as a
        ''' plain Object, so the cast below holds only when this method is reached through
        ''' InvokeAsync.
        ''' </summary>
        Private Sub OnVendorReportPeerGroupPricingOperationCompleted(ByVal arg As Object)
            ' VendorReportPeerGroupPricingCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. Testing it skips building event arguments when no handler is
            ' attached, and in that case the result, including any error, is dropped.
            If (Not (Me.VendorReportPeerGroupPricingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed over as they are. A failed or
                ' cancelled call therefore still raises the event, carrying the exception in Error
                ' or True in Cancelled rather than throwing here.
                RaiseEvent VendorReportPeerGroupPricingCompleted(Me, New VendorReportPeerGroupPricingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI and request/response namespaces must match the service description.
        ''' Literal use with wrapped parameters places the arguments as child elements of one
        ''' SaveLogo element, named after the parameters below. BeginSaveLogo and SaveLogoAsync
        ''' depend on this attribute set too, since they invoke by the same name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveLogo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveLogo(ByVal pLogoID As String, ByVal pDescription As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pContents() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String) As String
            ' Invoke serializes the array by position against this method's parameters, from
            ' pLogoID at index 0 to pModifyUserId at index 5, so reordering one list without the
            ' other sends values under the wrong element names. The two byte arrays go out as
            ' base64 text. pIsActive, typed Object, is written with the runtime type of whatever
            ' the caller passes. A SOAP fault from the service surfaces here as an exception.
            Dim results() As Object = Me.Invoke("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId})
            ' With no ByRef parameters, the returned array holds only the return value at index 0.
            ' CType of a Nothing element yields a Nothing string rather than failing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The IAsyncResult must
        ''' later be passed to EndSaveLogo, which is where the result and any exception come out.
        ''' The optional callback runs when the response arrives, and asyncState rides along on the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginSaveLogo(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list the arguments in exactly the order SaveLogo uses, because the
            ' metadata applied is SaveLogo's.
            Return Me.BeginInvoke("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId}, callback, asyncState)
        End Function

        Public Function EndSaveLogo(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the request started by BeginSaveLogo if it is still running, and
            ' rethrows any error it ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as the user state, so the SaveLogoCompleted event reports a Nothing
        ''' UserState for this call.
        ''' </summary>
        Public Overloads Sub SaveLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String)
            Me.SaveLogoAsync(pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId, Nothing)
        End Sub

        Public Overloads Sub SaveLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pIsActive As Object, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in SaveLogoOperationCompleted, so
            ' later calls reuse the same callback instead of allocating a new one.
            If (Me.SaveLogoOperationCompleted Is Nothing) Then
                Me.SaveLogoOperationCompleted = AddressOf Me.OnSaveLogoOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the request ends, the base class posts
            ' OnSaveLogoOperationCompleted through the synchronization context captured at this
            ' call, so a call made on a UI thread gets its event on that thread. A non-null
            ' userState identifies the call for CancelAsync and must not be shared with another
            ' call still in progress.
            Me.InvokeAsync("SaveLogo", New Object() {pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId}, Me.SaveLogoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Reached only through the delegate cached by SaveLogoAsync. When a SaveLogoCompleted
        ''' handler exists, it receives the raw Results array, whose element 0 is the string the
        ''' service returned.
        ''' </summary>
        Private Sub OnSaveLogoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveLogoCompleted(Me, New SaveLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' pLoadImageData and pUseSingleTableView are typed Object rather than Boolean, so the
        ''' value the caller supplies decides the type written into the request. The Begin and Async
        ''' forms below inherit this binding by name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLogo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetLogo(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object) As String
            ' The three values occupy indexes 0 to 2 in parameter order. The reply is returned as
            ' one string, with no parsing on the client side.
            Dim results() As Object = Me.Invoke("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of GetLogo; the returned handle is completed only by EndGetLogo.
        ''' </summary>
        Public Function BeginGetLogo(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView}, callback, asyncState)
        End Function

        Public Function EndGetLogo(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching BeginGetLogo request finishes, then unwraps element 0 as
            ' the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetLogoAsync(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object)
            ' Forwards with a Nothing user state, which then shows up as the event's UserState.
            Me.GetLogoAsync(pLogoIDs, pLoadImageData, pUseSingleTableView, Nothing)
        End Sub

        Public Overloads Sub GetLogoAsync(ByVal pLogoIDs As String, ByVal pLoadImageData As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' Lazily caches the completion delegate in GetLogoOperationCompleted so every
            ' GetLogoAsync call shares it.
            If (Me.GetLogoOperationCompleted Is Nothing) Then
                Me.GetLogoOperationCompleted = AddressOf Me.OnGetLogoOperationCompleted
            End If
            ' Completion is signalled only through GetLogoCompleted; nothing is returned from this
            ' Sub, and errors arrive in the event arguments rather than as exceptions here.
            Me.InvokeAsync("GetLogo", New Object() {pLogoIDs, pLoadImageData, pUseSingleTableView}, Me.GetLogoOperationCompleted, userState)
        End Sub

        Private Sub OnGetLogoOperationCompleted(ByVal arg As Object)
            ' Without a GetLogoCompleted subscriber, the reply and any error are discarded.
            If (Not (Me.GetLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLogoCompleted(Me, New GetLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DeleteLogo sends a single argument and returns whatever string the service reports. The
        ''' namespaces must stay identical to the other operations, since all of them share one
        ''' service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteLogo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function DeleteLogo(ByVal pLogoIDs As String) As String
            ' One-element array: pLogoIDs at index 0.
            Dim results() As Object = Me.Invoke("DeleteLogo", New Object() {pLogoIDs})
            Return CType(results(0), String)
        End Function

        Public Function BeginDeleteLogo(ByVal pLogoIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single argument as DeleteLogo; the result must be collected with
            ' EndDeleteLogo.
            Return Me.BeginInvoke("DeleteLogo", New Object() {pLogoIDs}, callback, asyncState)
        End Function

        Public Function EndDeleteLogo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub DeleteLogoAsync(ByVal pLogoIDs As String)
            Me.DeleteLogoAsync(pLogoIDs, Nothing)
        End Sub

        Public Overloads Sub DeleteLogoAsync(ByVal pLogoIDs As String, ByVal userState As Object)
            ' Created once per proxy instance and reused on later DeleteLogoAsync calls.
            If (Me.DeleteLogoOperationCompleted Is Nothing) Then
                Me.DeleteLogoOperationCompleted = AddressOf Me.OnDeleteLogoOperationCompleted
            End If
            ' The outcome reaches callers only through DeleteLogoCompleted, on the context
            ' captured at this call.
            Me.InvokeAsync("DeleteLogo", New Object() {pLogoIDs}, Me.DeleteLogoOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteLogoOperationCompleted(ByVal arg As Object)
            ' A missing subscriber means the deletion reply is silently dropped, though the
            ' request itself has already been sent.
            If (Not (Me.DeleteLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLogoCompleted(Me, New DeleteLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' GetCommRequestURL passes processName and returns the service's string unchanged; the
        ''' client does no checking on it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCommRequestURL", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetCommRequestURL(ByVal processName As String) As String
            ' processName is the only element, at index 0.
            Dim results() As Object = Me.Invoke("GetCommRequestURL", New Object() {processName})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetCommRequestURL(ByVal processName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the same call; EndGetCommRequestURL yields the string.
            Return Me.BeginInvoke("GetCommRequestURL", New Object() {processName}, callback, asyncState)
        End Function

        Public Function EndGetCommRequestURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetCommRequestURLAsync(ByVal processName As String)
            Me.GetCommRequestURLAsync(processName, Nothing)
        End Sub

        Public Overloads Sub GetCommRequestURLAsync(ByVal processName As String, ByVal userState As Object)
            ' First use binds OnGetCommRequestURLOperationCompleted; later calls reuse the cached
            ' delegate.
            If (Me.GetCommRequestURLOperationCompleted Is Nothing) Then
                Me.GetCommRequestURLOperationCompleted = AddressOf Me.OnGetCommRequestURLOperationCompleted
            End If
            Me.InvokeAsync("GetCommRequestURL", New Object() {processName}, Me.GetCommRequestURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetCommRequestURLOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when a GetCommRequestURLCompleted handler is
            ' attached.
            If (Not (Me.GetCommRequestURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommRequestURLCompleted(Me, New GetCommRequestURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' GetMailMergeFields sends pUserId followed by three Object-typed values. Each value is
        ''' written with its own runtime type, so the caller must supply values the service can read
        ''' in those positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMailMergeFields", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetMailMergeFields(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object) As String
            ' Indexes 0 to 3 hold pUserId, pCanUseOwnSignature, pCanUseOtherSignatures and
            ' pCanUseImagesAndLogos, in that order; the reply is one string.
            Dim results() As Object = Me.Invoke("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetMailMergeFields(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must keep the same four-element order as GetMailMergeFields, whose attributes govern
            ' this request.
            Return Me.BeginInvoke("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, callback, asyncState)
        End Function

        Public Function EndGetMailMergeFields(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetMailMergeFieldsAsync(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object)
            Me.GetMailMergeFieldsAsync(pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos, Nothing)
        End Sub

        Public Overloads Sub GetMailMergeFieldsAsync(ByVal pUserId As String, ByVal pCanUseOwnSignature As Object, ByVal pCanUseOtherSignatures As Object, ByVal pCanUseImagesAndLogos As Object, ByVal userState As Object)
            ' Caches OnGetMailMergeFieldsOperationCompleted in its field on the first Async call.
            If (Me.GetMailMergeFieldsOperationCompleted Is Nothing) Then
                Me.GetMailMergeFieldsOperationCompleted = AddressOf Me.OnGetMailMergeFieldsOperationCompleted
            End If
            Me.InvokeAsync("GetMailMergeFields", New Object() {pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos}, Me.GetMailMergeFieldsOperationCompleted, userState)
        End Sub

        Private Sub OnGetMailMergeFieldsOperationCompleted(ByVal arg As Object)
            ' With no GetMailMergeFieldsCompleted handler, the returned fields are thrown away.
            If (Not (Me.GetMailMergeFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMailMergeFieldsCompleted(Me, New GetMailMergeFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The operation takes no arguments and returns a DataSet, which the XmlSerializer rebuilds
        ''' from the schema and data carried in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorOnlineApplicationParameters", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetVendorOnlineApplicationParameters() As System.Data.DataSet
            ' New Object(-1) {} declares an array whose upper bound is -1, giving length 0, which
            ' matches an operation with no parameters.
            Dim results() As Object = Me.Invoke("GetVendorOnlineApplicationParameters", New Object(-1) {})
            ' The object at index 0 is the DataSet the serializer built; CType only casts it.
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetVendorOnlineApplicationParameters(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array as the synchronous call;
            ' EndGetVendorOnlineApplicationParameters returns the DataSet.
            Return Me.BeginInvoke("GetVendorOnlineApplicationParameters", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetVendorOnlineApplicationParameters(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetVendorOnlineApplicationParametersAsync()
            ' Forwards with a Nothing user state.
            Me.GetVendorOnlineApplicationParametersAsync(Nothing)
        End Sub

        Public Overloads Sub GetVendorOnlineApplicationParametersAsync(ByVal userState As Object)
            If (Me.GetVendorOnlineApplicationParametersOperationCompleted Is Nothing) Then
                Me.GetVendorOnlineApplicationParametersOperationCompleted = AddressOf Me.OnGetVendorOnlineApplicationParametersOperationCompleted
            End If
            ' The empty array is still required, because InvokeAsync maps arguments by position
            ' even when there are none.
            Me.InvokeAsync("GetVendorOnlineApplicationParameters", New Object(-1) {}, Me.GetVendorOnlineApplicationParametersOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorOnlineApplicationParametersOperationCompleted(ByVal arg As Object)
            ' Builds the event arguments only if GetVendorOnlineApplicationParametersCompleted has
            ' a subscriber.
            If (Not (Me.GetVendorOnlineApplicationParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorOnlineApplicationParametersCompleted(Me, New GetVendorOnlineApplicationParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' SetVendorOnlineApplicationParameters sends ChangesDS, serialized as a DataSet, together
        ''' with modifyUserID, and returns a Boolean from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SetVendorOnlineApplicationParameters", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SetVendorOnlineApplicationParameters(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String) As Boolean
            ' Index 0 is ChangesDS and index 1 is modifyUserID.
            Dim results() As Object = Me.Invoke("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID})
            ' CType of a Nothing element to Boolean gives False, so an absent return value reads
            ' the same as a reported False.
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginSetVendorOnlineApplicationParameters(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID}, callback, asyncState)
        End Function

        Public Function EndSetVendorOnlineApplicationParameters(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the synchronous form, applied after EndInvoke waits for
            ' the request.
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub SetVendorOnlineApplicationParametersAsync(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String)
            Me.SetVendorOnlineApplicationParametersAsync(ChangesDS, modifyUserID, Nothing)
        End Sub

        Public Overloads Sub SetVendorOnlineApplicationParametersAsync(ByVal ChangesDS As System.Data.DataSet, ByVal modifyUserID As String, ByVal userState As Object)
            ' Caches the completion delegate on the first call so later Async calls reuse it.
            If (Me.SetVendorOnlineApplicationParametersOperationCompleted Is Nothing) Then
                Me.SetVendorOnlineApplicationParametersOperationCompleted = AddressOf Me.OnSetVendorOnlineApplicationParametersOperationCompleted
            End If
            Me.InvokeAsync("SetVendorOnlineApplicationParameters", New Object() {ChangesDS, modifyUserID}, Me.SetVendorOnlineApplicationParametersOperationCompleted, userState)
        End Sub

        Private Sub OnSetVendorOnlineApplicationParametersOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetVendorOnlineApplicationParametersCompletedEvent) Is Nothing) Then
                ' The Boolean result stays inside Results until the event arguments expose it;
                ' errors travel in Error.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetVendorOnlineApplicationParametersCompleted(Me, New SetVendorOnlineApplicationParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Search takes 21 parameters: 18 strings of filters and ordering, then three Object-typed
        ''' values. Literal wrapped binding names each element after its parameter, so renaming a
        ''' parameter changes the request the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/Search", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function Search(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object) As String
            ' Index 0 is pCorporateParentIds and index 20 is pReturnCorporateParentColumns. Adding
            ' or removing a filter means changing Search, BeginSearch and SearchAsync together
            ' with this array, keeping the same position everywhere.
            Dim results() As Object = Me.Invoke("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns})
            ' Search results come back as a single string, unconverted.
            Return CType(results(0), String)
        End Function

        Public Function BeginSearch(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must match the one in Search element for element, since the request is
            ' built from Search's metadata.
            Return Me.BeginInvoke("Search", New Object() {pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns}, callback, asyncState)
        End Function

        Public Function EndSearch(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the BeginSearch request if needed and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SearchAsync(ByVal pCorporateParentIds As String, ByVal pOwnerFirstName As String, ByVal pOwnerLastName As String, ByVal pOwnerMiddleInitial As String, ByVal pStatusCodes As String, ByVal pZipCode As String, ByVal pCityCode As String, ByVal pCountyCode As String, ByVal pTradeName As String, ByVal pPeerGroupCodes As String, ByVal pFoodStampNumbers As String, ByVal pStampNumbers As String, ByVal pVendorIds As String, ByVal pOwnerTelephone As String, ByVal pOwnerSSN As String, ByVal pStoreTypeIds As String, ByVal pAreaIds As String, ByVal pOrderByColumns As String, ByVal pReturnVendorColumns As Object, ByVal pReturnVendorListItemColumns As Object, ByVal pReturnCorporateParentColumns As Object)
            ' Forwards every filter unchanged and appends Nothing as the 22nd argument, selecting
            ' the SearchAsync overload that accepts a user state.
            Me.SearchAsync(pCorporateParentIds, pOwnerFirstName, pOwnerLastName, pOwnerMiddleInitial, pStatusCodes, pZipCode, pCityCode, pCountyCode, pTradeName, pPeerGroupCodes, pFoodStampNumbers, pStampNumbers, pVendorIds, pOwnerTelephone, pOwnerSSN, pStoreTypeIds, pAreaIds, pOrderByColumns, pReturnVendorColumns, pReturnVendorListItemColumns, pReturnCorporateParentColumns, Nothing)
        End Sub

    End Class

End Namespace
