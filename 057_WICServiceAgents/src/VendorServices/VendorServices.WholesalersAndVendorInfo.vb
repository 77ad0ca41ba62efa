' Defines client-side SOAP proxy operations for a vendor and wholesaler web service. Each
' operation is offered in three calling styles, and all of them go through the base
' SoapHttpClientProtocol. A blocking method calls Invoke, a Begin/End pair wraps BeginInvoke and
' EndInvoke for callers that use IAsyncResult, and an Async overload pair with a private
' completion handler follows the event-based style through InvokeAsync. The operation name string
' passed to the base class links the three styles: it selects the attributed method whose SOAP
' action, namespaces and extension settings shape the message. Replies come back as an object
' array whose first element is cast to the declared return type.
Namespace VendorServices


    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol


        ''' <summary>
        ''' Starts the call without blocking and returns the IAsyncResult that the caller must later
        ''' pass to EndGetWholesalerTypesForWholesaler. The callback, if one is given, runs when the
        ''' response arrives, and asyncState is carried through unchanged on the result.
        ''' </summary>
        Public Function BeginGetWholesalerTypesForWholesaler(ByVal wholesalerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element argument array is matched by position to the parameters of the
            ' operation named by the string, so wholesalerID must stay in slot 0.
            Return Me.BeginInvoke("GetWholesalerTypesForWholesaler", New Object() {wholesalerID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the call started by the matching Begin method finishes. A failure of the
        ''' exchange or a SOAP fault surfaces here, so error handling belongs around the End call.
        ''' </summary>
        Public Function EndGetWholesalerTypesForWholesaler(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results(0) holds the deserialized return value. CType throws InvalidCastException if
            ' that value is not a DataSet, and a Nothing reply passes through as Nothing.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' This overload passes Nothing as the user state, so handlers of
        ''' GetWholesalerTypesForWholesalerCompleted see a UserState of Nothing and cannot use it to
        ''' tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetWholesalerTypesForWholesalerAsync(ByVal wholesalerID As Integer)
            Me.GetWholesalerTypesForWholesalerAsync(wholesalerID, Nothing)
        End Sub

        Public Overloads Sub GetWholesalerTypesForWholesalerAsync(ByVal wholesalerID As Integer, ByVal userState As Object)
            ' The delegate field is created lazily on the first asynchronous call and then reused,
            ' so each later call hands InvokeAsync the same callback instance.
            If (Me.GetWholesalerTypesForWholesalerOperationCompleted Is Nothing) Then
                Me.GetWholesalerTypesForWholesalerOperationCompleted = AddressOf Me.OnGetWholesalerTypesForWholesalerOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or an error arrives, it calls the
            ' delegate above with an InvokeCompletedEventArgs that carries the results, the error,
            ' the cancellation flag and the userState.
            Me.InvokeAsync("GetWholesalerTypesForWholesaler", New Object() {wholesalerID}, Me.GetWholesalerTypesForWholesalerOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the untyped completion callback to the public typed event. arg is the
        ''' InvokeCompletedEventArgs built by the base class, and its four parts are copied into the
        ''' event arguments for this operation.
        ''' </summary>
        Private Sub OnGetWholesalerTypesForWholesalerOperationCompleted(ByVal arg As Object)
            ' GetWholesalerTypesForWholesalerCompletedEvent is the backing delegate that Visual
            ' Basic creates for the event. When nobody has subscribed, it is Nothing and the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.GetWholesalerTypesForWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWholesalerTypesForWholesalerCompleted(Me, New GetWholesalerTypesForWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalerTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetWholesalerTypes() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array, matching an operation with no parameters.
            ' The string must name this method so the base class finds its SOAP attributes,
            ' including the CompressionSoapExtension attribute.
            Dim results() As Object = Me.Invoke("GetWholesalerTypes", New Object(-1) {})
            ' A reply that is not a DataSet raises InvalidCastException here, at the caller,
            ' rather than inside the base class.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the parameterless call. Because the name matches the attributed synchronous
        ''' method, this request is built with the same action, namespaces and extension as
        ''' GetWholesalerTypes.
        ''' </summary>
        Public Function BeginGetWholesalerTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWholesalerTypes", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetWholesalerTypes and blocks the calling thread if the
        ''' reply has not arrived yet.
        ''' </summary>
        Public Function EndGetWholesalerTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state; the event still fires, but with no state to
        ''' correlate it.
        ''' </summary>
        Public Overloads Sub GetWholesalerTypesAsync()
            Me.GetWholesalerTypesAsync(Nothing)
        End Sub

        Public Overloads Sub GetWholesalerTypesAsync(ByVal userState As Object)
            ' Binds the completion handler once per proxy instance. Every later
            ' GetWholesalerTypesAsync call reuses that binding.
            If (Me.GetWholesalerTypesOperationCompleted Is Nothing) Then
                Me.GetWholesalerTypesOperationCompleted = AddressOf Me.OnGetWholesalerTypesOperationCompleted
            End If
            ' The empty argument array and the operation name must agree with the synchronous
            ' signature, or the base class cannot serialize the request.
            Me.InvokeAsync("GetWholesalerTypes", New Object(-1) {}, Me.GetWholesalerTypesOperationCompleted, userState)
        End Sub

        Private Sub OnGetWholesalerTypesOperationCompleted(ByVal arg As Object)
            ' The subscriber check happens when the reply arrives, not when the call is made. A
            ' handler attached after GetWholesalerTypesAsync but before completion still receives
            ' the result, and one attached later misses it.
            If (Not (Me.GetWholesalerTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array a blocking call would return. It is passed
                ' whole to the typed event arguments together with Error, Cancelled and UserState.
                RaiseEvent GetWholesalerTypesCompleted(Me, New GetWholesalerTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForWholesalerByType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetVendorsForWholesalerByType(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer) As System.Data.DataSet
            ' The two integers go in declaration order, wholesalerType first and then
            ' wholesalerID. If they were swapped, the request would still serialize, but each
            ' value would be sent under the other parameter's element.
            Dim results() As Object = Me.Invoke("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetVendorsForWholesalerByType(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the synchronous signature here too, because both calls
            ' pass through the same operation name and parameter list.
            Return Me.BeginInvoke("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID}, callback, asyncState)
        End Function

        Public Function EndGetVendorsForWholesalerByType(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The DataSet arrives at results(0). The cast is the only conversion, and the tables
            ' inside are not checked.
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetVendorsForWholesalerByTypeAsync(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer)
            ' Forwards with a Nothing user state so that both overloads share one code path.
            Me.GetVendorsForWholesalerByTypeAsync(wholesalerType, wholesalerID, Nothing)
        End Sub

        Public Overloads Sub GetVendorsForWholesalerByTypeAsync(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer, ByVal userState As Object)
            If (Me.GetVendorsForWholesalerByTypeOperationCompleted Is Nothing) Then
                Me.GetVendorsForWholesalerByTypeOperationCompleted = AddressOf Me.OnGetVendorsForWholesalerByTypeOperationCompleted
            End If
            ' Each call builds a new argument array holding boxed copies of the two integers, so
            ' changing the caller's variables afterwards does not alter the request in flight.
            Me.InvokeAsync("GetVendorsForWholesalerByType", New Object() {wholesalerType, wholesalerID}, Me.GetVendorsForWholesalerByTypeOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorsForWholesalerByTypeOperationCompleted(ByVal arg As Object)
            ' With no handler on GetVendorsForWholesalerByTypeCompleted, the completed vendor list
            ' and any error are discarded.
            If (Not (Me.GetVendorsForWholesalerByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised from the base class's completion path. Handlers receive this
                ' proxy as sender and must check Error and Cancelled before reading any result.
                RaiseEvent GetVendorsForWholesalerByTypeCompleted(Me, New GetVendorsForWholesalerByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetVendorInfo(ByVal vendorId As String) As String
            ' The vendor identifier is sent as a string and the reply is a string. Whatever format
            ' the service uses inside that string is not parsed here, so callers must interpret it
            ' themselves.
            Dim results() As Object = Me.Invoke("GetVendorInfo", New Object() {vendorId})
            ' A Nothing reply becomes Nothing. Any non-string payload throws InvalidCastException.
            Return CType(results(0), String)
        End Function

        Public Function BeginGetVendorInfo(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name as GetVendorInfo, so the asynchronous request is
            ' identical on the wire to the blocking one.
            Return Me.BeginInvoke("GetVendorInfo", New Object() {vendorId}, callback, asyncState)
        End Function

        Public Function EndGetVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply for the IAsyncResult produced by BeginGetVendorInfo. Faults
            ' from the exchange surface at this point.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorInfoAsync(ByVal vendorId As String)
            ' Single-argument overload that forwards with a Nothing user state.
            Me.GetVendorInfoAsync(vendorId, Nothing)
        End Sub

        Public Overloads Sub GetVendorInfoAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorInfoOperationCompleted Is Nothing) Then
                Me.GetVendorInfoOperationCompleted = AddressOf Me.OnGetVendorInfoOperationCompleted
            End If
            ' vendorId is captured in a new array at call time. The completion delegate was bound
            ' just above on the first use.
            Me.InvokeAsync("GetVendorInfo", New Object() {vendorId}, Me.GetVendorInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorInfoOperationCompleted(ByVal arg As Object)
            ' The reply is delivered only if GetVendorInfoCompleted has subscribers when the call
            ' completes.
            If (Not (Me.GetVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInfoCompleted(Me, New GetVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppWizardVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAppWizardVendorInfo(ByVal followupActivityId As String) As String
            ' Same shape as GetVendorInfo, but keyed by a followup activity identifier instead of
            ' a vendor identifier. The string reply is returned unparsed.
            Dim results() As Object = Me.Invoke("GetAppWizardVendorInfo", New Object() {followupActivityId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetAppWizardVendorInfo(ByVal followupActivityId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' followupActivityId is the only argument and sits in slot 0, matching the single
            ' parameter of the synchronous method.
            Return Me.BeginInvoke("GetAppWizardVendorInfo", New Object() {followupActivityId}, callback, asyncState)
        End Function

        Public Function EndGetAppWizardVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pairs only with BeginGetAppWizardVendorInfo and yields its string reply.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetAppWizardVendorInfoAsync(ByVal followupActivityId As String)
            ' Forwards with a Nothing user state.
            Me.GetAppWizardVendorInfoAsync(followupActivityId, Nothing)
        End Sub

        Public Overloads Sub GetAppWizardVendorInfoAsync(ByVal followupActivityId As String, ByVal userState As Object)
            If (Me.GetAppWizardVendorInfoOperationCompleted Is Nothing) Then
                Me.GetAppWizardVendorInfoOperationCompleted = AddressOf Me.OnGetAppWizardVendorInfoOperationCompleted
            End If
            ' The delegate bound on the first call routes the completion to
            ' OnGetAppWizardVendorInfoOperationCompleted.
            Me.InvokeAsync("GetAppWizardVendorInfo", New Object() {followupActivityId}, Me.GetAppWizardVendorInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetAppWizardVendorInfoOperationCompleted(ByVal arg As Object)
            ' An absent handler means the reply for this followup activity is dropped.
            If (Not (Me.GetAppWizardVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into GetAppWizardVendorInfoCompletedEventArgs
                ' for subscribers.
                RaiseEvent GetAppWizardVendorInfoCompleted(Me, New GetAppWizardVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFiscalYears", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetVendorFiscalYears(ByVal vendorId As String) As String
            ' Sends the vendor identifier and returns the service's string unchanged. Callers
            ' decide how to read the fiscal years it contains, for example to choose a fiscalYear
            ' value for GetRedemptionHistory.
            Dim results() As Object = Me.Invoke("GetVendorFiscalYears", New Object() {vendorId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetVendorFiscalYears(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the fiscal-year lookup with the same action and compression extension as the
            ' blocking call.
            Return Me.BeginInvoke("GetVendorFiscalYears", New Object() {vendorId}, callback, asyncState)
        End Function

        Public Function EndGetVendorFiscalYears(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the fiscal-year reply for this IAsyncResult arrives, then casts it to
            ' String.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorFiscalYearsAsync(ByVal vendorId As String)
            ' Forwards with a Nothing user state.
            Me.GetVendorFiscalYearsAsync(vendorId, Nothing)
        End Sub

        Public Overloads Sub GetVendorFiscalYearsAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorFiscalYearsOperationCompleted Is Nothing) Then
                Me.GetVendorFiscalYearsOperationCompleted = AddressOf Me.OnGetVendorFiscalYearsOperationCompleted
            End If
            ' The first call binds OnGetVendorFiscalYearsOperationCompleted, and later calls reuse
            ' it.
            Me.InvokeAsync("GetVendorFiscalYears", New Object() {vendorId}, Me.GetVendorFiscalYearsOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorFiscalYearsOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification, even if the call failed.
            If (Not (Me.GetVendorFiscalYearsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the string reply through GetVendorFiscalYearsCompletedEventArgs
                ' after checking Error.
                RaiseEvent GetVendorFiscalYearsCompleted(Me, New GetVendorFiscalYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetRedemptionHistory1")> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionHistory", RequestElementName:="GetRedemptionHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="GetRedemptionHistoryResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetRedemptionHistory( _
                    ByVal vendorId As String, _
                    ByVal fiscalYear As Integer _
                    ) As <System.Xml.Serialization.XmlElementAttribute("GetRedemptionHistoryResult")> String
            ' The string passed here is GetRedemptionHistory1, matching the MessageName on
            ' WebMethodAttribute rather than the method name GetRedemptionHistory. The base class
            ' identifies the operation by that message name, while RequestElementName and
            ' ResponseElementName keep the wire elements named GetRedemptionHistory and
            ' GetRedemptionHistoryResponse. Changing either the string or the MessageName on its
            ' own breaks the lookup.
            Dim results() As Object = Me.Invoke("GetRedemptionHistory1", New Object() {vendorId, fiscalYear})
            ' The XmlElementAttribute on the return value tells the serializer to read the result
            ' from a GetRedemptionHistoryResult element, and that value lands in results(0).
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin, End and Async members carry the 1 suffix from the message name. They pair
        ''' with the synchronous GetRedemptionHistory despite the different name.
        ''' </summary>
        Public Function BeginGetRedemptionHistory1(ByVal vendorId As String, ByVal fiscalYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' vendorId goes first and fiscalYear second, in the same order as the synchronous
            ' parameters.
            Return Me.BeginInvoke("GetRedemptionHistory1", New Object() {vendorId, fiscalYear}, callback, asyncState)
        End Function

        Public Function EndGetRedemptionHistory1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the redemption history string for the IAsyncResult from
            ' BeginGetRedemptionHistory1.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetRedemptionHistory1Async(ByVal vendorId As String, ByVal fiscalYear As Integer)
            ' Forwards with a Nothing user state.
            Me.GetRedemptionHistory1Async(vendorId, fiscalYear, Nothing)
        End Sub

        Public Overloads Sub GetRedemptionHistory1Async(ByVal vendorId As String, ByVal fiscalYear As Integer, ByVal userState As Object)
            If (Me.GetRedemptionHistory1OperationCompleted Is Nothing) Then
                Me.GetRedemptionHistory1OperationCompleted = AddressOf Me.OnGetRedemptionHistory1OperationCompleted
            End If
            ' Uses the suffixed message name as well. Passing GetRedemptionHistory here would not
            ' find the attributed operation.
            Me.InvokeAsync("GetRedemptionHistory1", New Object() {vendorId, fiscalYear}, Me.GetRedemptionHistory1OperationCompleted, userState)
        End Sub

        Private Sub OnGetRedemptionHistory1OperationCompleted(ByVal arg As Object)
            ' GetRedemptionHistory1CompletedEvent is the backing delegate for
            ' GetRedemptionHistory1Completed. When it is Nothing, the reply is discarded.
            If (Not (Me.GetRedemptionHistory1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event name also carries the suffix, so subscribers must attach to
                ' GetRedemptionHistory1Completed.
                RaiseEvent GetRedemptionHistory1Completed(Me, New GetRedemptionHistory1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveVendorInfo(ByVal vendorInfo As String) As String
            ' The vendor record travels as a single string argument, and the service's string
            ' reply is returned as it is. Building and reading those strings is left to callers.
            Dim results() As Object = Me.Invoke("SaveVendorInfo", New Object() {vendorInfo})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveVendorInfo(ByVal vendorInfo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking. The request is not retried here, so a caller that
            ' repeats it after a failure sends the record again.
            Return Me.BeginInvoke("SaveVendorInfo", New Object() {vendorInfo}, callback, asyncState)
        End Function

        Public Function EndSaveVendorInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults raised by the service during the save surface when this End call runs.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveVendorInfoAsync(ByVal vendorInfo As String)
            ' Forwards with a Nothing user state.
            Me.SaveVendorInfoAsync(vendorInfo, Nothing)
        End Sub

        Public Overloads Sub SaveVendorInfoAsync(ByVal vendorInfo As String, ByVal userState As Object)
            If (Me.SaveVendorInfoOperationCompleted Is Nothing) Then
                Me.SaveVendorInfoOperationCompleted = AddressOf Me.OnSaveVendorInfoOperationCompleted
            End If
            ' The save request is sent with the lazily bound completion delegate. The call returns
            ' before the service has processed it.
            Me.InvokeAsync("SaveVendorInfo", New Object() {vendorInfo}, Me.SaveVendorInfoOperationCompleted, userState)
        End Sub

        Private Sub OnSaveVendorInfoOperationCompleted(ByVal arg As Object)
            ' Without a SaveVendorInfoCompleted handler, the caller never learns whether the save
            ' succeeded.
            If (Not (Me.SaveVendorInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error and Cancelled before trusting the returned
                ' string.
                RaiseEvent SaveVendorInfoCompleted(Me, New SaveVendorInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherWicProgramsServed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetOtherWicProgramsServed(ByVal vendorId As String) As String
            ' Sends the vendor identifier and returns the service's string unparsed. Interpreting
            ' the programs it lists is up to callers.
            Dim results() As Object = Me.Invoke("GetOtherWicProgramsServed", New Object() {vendorId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetOtherWicProgramsServed(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Matches the synchronous call's single vendorId argument in slot 0.
            Return Me.BeginInvoke("GetOtherWicProgramsServed", New Object() {vendorId}, callback, asyncState)
        End Function

        Public Function EndGetOtherWicProgramsServed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the completed reply to String. Nothing stays Nothing.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetOtherWicProgramsServedAsync(ByVal vendorId As String)
            ' Forwards with a Nothing user state.
            Me.GetOtherWicProgramsServedAsync(vendorId, Nothing)
        End Sub

        Public Overloads Sub GetOtherWicProgramsServedAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetOtherWicProgramsServedOperationCompleted Is Nothing) Then
                Me.GetOtherWicProgramsServedOperationCompleted = AddressOf Me.OnGetOtherWicProgramsServedOperationCompleted
            End If
            ' The completion delegate bound on the first call is reused for every later lookup.
            Me.InvokeAsync("GetOtherWicProgramsServed", New Object() {vendorId}, Me.GetOtherWicProgramsServedOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherWicProgramsServedOperationCompleted(ByVal arg As Object)
            ' Without a handler, the result of the lookup is dropped.
            If (Not (Me.GetOtherWicProgramsServedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data through
                ' GetOtherWicProgramsServedCompletedEventArgs.
                RaiseEvent GetOtherWicProgramsServedCompleted(Me, New GetOtherWicProgramsServedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveEvent(ByVal VendorEvent As String) As String
            ' The parameter name VendorEvent becomes the request's child element under the wrapped
            ' parameter style. Renaming the parameter therefore changes the message the service
            ' receives.
            Dim results() As Object = Me.Invoke("SaveEvent", New Object() {VendorEvent})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveEvent(ByVal VendorEvent As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The event string is placed in slot 0, matching the single VendorEvent parameter.
            Return Me.BeginInvoke("SaveEvent", New Object() {VendorEvent}, callback, asyncState)
        End Function

        Public Function EndSaveEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string reply for the save started by BeginSaveEvent.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveEventAsync(ByVal VendorEvent As String)
            ' Forwards with a Nothing user state.
            Me.SaveEventAsync(VendorEvent, Nothing)
        End Sub

        Public Overloads Sub SaveEventAsync(ByVal VendorEvent As String, ByVal userState As Object)
            If (Me.SaveEventOperationCompleted Is Nothing) Then
                Me.SaveEventOperationCompleted = AddressOf Me.OnSaveEventOperationCompleted
            End If
            ' Returns before the event is stored. Completion is reported only through
            ' SaveEventCompleted.
            Me.InvokeAsync("SaveEvent", New Object() {VendorEvent}, Me.SaveEventOperationCompleted, userState)
        End Sub

        Private Sub OnSaveEventOperationCompleted(ByVal arg As Object)
            ' When SaveEventCompleted has no subscribers, both success and failure of the save go
            ' unreported.
            If (Not (Me.SaveEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive this proxy as sender along with the typed completion data.
                RaiseEvent SaveEventCompleted(Me, New SaveEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SaveFollowupActivity(ByVal FollowupActivity As String) As String
            ' As with SaveEvent, the parameter name FollowupActivity names the request element, so
            ' it must keep matching what the service expects.
            Dim results() As Object = Me.Invoke("SaveFollowupActivity", New Object() {FollowupActivity})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveFollowupActivity(ByVal FollowupActivity As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name as the blocking save, so the asynchronous request
            ' carries identical attributes.
            Return Me.BeginInvoke("SaveFollowupActivity", New Object() {FollowupActivity}, callback, asyncState)
        End Function

        Public Function EndSaveFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the followup save finishes and returns its string reply.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveFollowupActivityAsync(ByVal FollowupActivity As String)
            ' Forwards with a Nothing user state.
            Me.SaveFollowupActivityAsync(FollowupActivity, Nothing)
        End Sub

        Public Overloads Sub SaveFollowupActivityAsync(ByVal FollowupActivity As String, ByVal userState As Object)
            If (Me.SaveFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveFollowupActivityOperationCompleted = AddressOf Me.OnSaveFollowupActivityOperationCompleted
            End If
            ' Sends the followup activity with the bound completion delegate and returns
            ' immediately.
            Me.InvokeAsync("SaveFollowupActivity", New Object() {FollowupActivity}, Me.SaveFollowupActivityOperationCompleted, userState)
        End Sub

        Private Sub OnSaveFollowupActivityOperationCompleted(ByVal arg As Object)
            ' The check runs at completion, so a handler must be attached before the reply arrives
            ' to hear the outcome.
            If (Not (Me.SaveFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the result array, error, cancellation flag and user state to
                ' SaveFollowupActivityCompletedEventArgs for subscribers.
                RaiseEvent SaveFollowupActivityCompleted(Me, New SaveFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class

End Namespace
