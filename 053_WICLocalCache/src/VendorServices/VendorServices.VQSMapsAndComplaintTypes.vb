' Client-side operations for a SOAP web service, reached over HTTP through the
' SoapHttpClientProtocol base class. Most operations are offered in three styles: a blocking call,
' a Begin/End pair built on IAsyncResult, and an event-based Async call whose outcome arrives
' through a Completed event. All styles pass the same operation name to the base class, so the
' SOAP action, namespaces and compression extension attribute declared on the blocking method also
' apply to the other two. Arguments travel as an Object array whose order must match the remote
' parameter list. The first element of the returned array is cast to the declared return type. The
' event-based path creates one completion callback per operation and wraps the base class's
' InvokeCompletedEventArgs in an operation-specific args object.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SaveVQSResponseAsync(ByVal vqsResponse As String, ByVal userState As Object)
            ' The completion delegate is created only on the first call and then kept in the
            ' field, so later calls on the same proxy instance reuse it. The base class runs it
            ' when the request ends, on the synchronization context that was current when
            ' InvokeAsync was called.
            If (Me.SaveVQSResponseOperationCompleted Is Nothing) Then
                Me.SaveVQSResponseOperationCompleted = AddressOf Me.OnSaveVQSResponseOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The userState object comes
            ' back unchanged in the completed event args and is the key that CancelAsync uses. A
            ' caller with several overlapping calls should therefore pass a distinct object for
            ' each one.
            Me.InvokeAsync("SaveVQSResponse", New Object() {vqsResponse}, Me.SaveVQSResponseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once the background request has finished, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSaveVQSResponseOperationCompleted(ByVal arg As Object)
            ' SaveVQSResponseCompletedEvent is the backing delegate that Visual Basic creates for
            ' the SaveVQSResponseCompleted event. When no handler is attached, the outcome is
            ' dropped without notice, and that includes any error.
            If (Not (Me.SaveVQSResponseCompletedEvent) Is Nothing) Then
                ' The base class passes its InvokeCompletedEventArgs as a plain Object, so it must
                ' be cast back before its Results, Error, Cancelled and UserState can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as they are. Handlers should check them before
                ' relying on the result, because a failed or cancelled call has no usable return
                ' value.
                RaiseEvent SaveVQSResponseCompleted(Me, New SaveVQSResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVQSResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function SaveVQSResponses(ByVal vqsResponses As String) As String
            ' Invoke writes the document-literal wrapped body: a SaveVQSResponses element in the
            ' request namespace, with one child per array entry, taken in array order. It blocks
            ' until the reply arrives, and a SOAP fault surfaces as an exception thrown from this
            ' line.
            Dim results() As Object = Me.Invoke("SaveVQSResponses", New Object() {vqsResponses})
            ' The operation has one return value and no ByRef parameters, so only the first slot
            ' is read. A Nothing in that slot passes through CType as Nothing, so callers should
            ' allow for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVQSResponses(ByVal vqsResponses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs on a background thread
            ' rather than on the caller's synchronization context, and the returned IAsyncResult
            ' must later be handed to EndSaveVQSResponses to obtain the reply.
            Return Me.BeginInvoke("SaveVQSResponses", New Object() {vqsResponses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVQSResponses(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for completion if the request is still running. Any fault or
            ' transport error from the request is raised here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVQSResponsesAsync(ByVal vqsResponses As String)
            ' With a Nothing userState, the caller cannot tell overlapping calls apart in the
            ' completed event or cancel one of them on its own.
            Me.SaveVQSResponsesAsync(vqsResponses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVQSResponsesAsync(ByVal vqsResponses As String, ByVal userState As Object)
            ' The completion delegate is created lazily, once per instance, in the same way as for
            ' SaveVQSResponse. The field keeps its value across calls.
            If (Me.SaveVQSResponsesOperationCompleted Is Nothing) Then
                Me.SaveVQSResponsesOperationCompleted = AddressOf Me.OnSaveVQSResponsesOperationCompleted
            End If
            ' The name string must stay identical to the blocking method's name. The base class
            ' uses it to find the action URI, namespaces and extensions declared on
            ' SaveVQSResponses; a mismatch makes the call fail at run time.
            Me.InvokeAsync("SaveVQSResponses", New Object() {vqsResponses}, Me.SaveVQSResponsesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for SaveVQSResponsesAsync, run by the base class when the
        ''' background request ends.
        ''' </summary>
        Private Sub OnSaveVQSResponsesOperationCompleted(ByVal arg As Object)
            ' This reads the backing field of the SaveVQSResponsesCompleted event. If nothing is
            ' subscribed, the reply or error is discarded.
            If (Not (Me.SaveVQSResponsesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The base-class results are wrapped in the type-specific args, and the same
                ' userState the caller supplied is returned so the handler can match it to its
                ' request.
                RaiseEvent SaveVQSResponsesCompleted(Me, New SaveVQSResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVQSMap", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function SaveVQSMap(ByVal vqsMap As String) As String
            ' Sends one string argument to the SaveVQSMap action, which is separate from the
            ' plural SaveVQSMaps action below. The wrapper element and action come from the
            ' attribute above, and the service's reply string is returned.
            Dim results() As Object = Me.Invoke("SaveVQSMap", New Object() {vqsMap})
            ' The first slot holds the return value, cast to String exactly as in the other save
            ' operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVQSMap(ByVal vqsMap As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as SaveVQSMap but non-blocking. Every BeginSaveVQSMap call must be
            ' paired with an EndSaveVQSMap call to collect the reply or its error.
            Return Me.BeginInvoke("SaveVQSMap", New Object() {vqsMap}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVQSMap(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request started by BeginSaveVQSMap finishes. Any error from that
            ' request is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVQSMapAsync(ByVal vqsMap As String)
            ' Forwards to the overload that takes a userState, passing Nothing, so there is one
            ' code path for starting the event-based call.
            Me.SaveVQSMapAsync(vqsMap, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVQSMapAsync(ByVal vqsMap As String, ByVal userState As Object)
            ' Lazily creates the SaveVQSMap completion delegate. After the first call, the field
            ' is no longer Nothing and is reused.
            If (Me.SaveVQSMapOperationCompleted Is Nothing) Then
                Me.SaveVQSMapOperationCompleted = AddressOf Me.OnSaveVQSMapOperationCompleted
            End If
            ' The operation name, argument array, completion delegate and userState are handed to
            ' the base class, which performs the call in the background.
            Me.InvokeAsync("SaveVQSMap", New Object() {vqsMap}, Me.SaveVQSMapOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background SaveVQSMap call ends, and turns the generic completion into the
        ''' SaveVQSMapCompleted event.
        ''' </summary>
        Private Sub OnSaveVQSMapOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached to
            ' SaveVQSMapCompleted.
            If (Not (Me.SaveVQSMapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into
                ' SaveVQSMapCompletedEventArgs for subscribers.
                RaiseEvent SaveVQSMapCompleted(Me, New SaveVQSMapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVQSMaps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function SaveVQSMaps(ByVal vqsMaps As String) As String
            ' Posts the vqsMaps string to the SaveVQSMaps action and blocks until the reply comes
            ' back. Both the request and the reply are a single string.
            Dim results() As Object = Me.Invoke("SaveVQSMaps", New Object() {vqsMaps})
            ' The single return value is read from the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVQSMaps(ByVal vqsMaps As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the non-blocking start of SaveVQSMaps. The callback and asyncState are
            ' handed to the base class unchanged.
            Return Me.BeginInvoke("SaveVQSMaps", New Object() {vqsMaps}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVQSMaps(ByVal asyncResult As System.IAsyncResult) As String
            ' This completes a BeginSaveVQSMaps call and returns the reply string, or rethrows the
            ' request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVQSMapsAsync(ByVal vqsMaps As String)
            ' Convenience overload that starts the call without a userState.
            Me.SaveVQSMapsAsync(vqsMaps, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVQSMapsAsync(ByVal vqsMaps As String, ByVal userState As Object)
            ' Creates the SaveVQSMaps completion delegate once per proxy instance.
            If (Me.SaveVQSMapsOperationCompleted Is Nothing) Then
                Me.SaveVQSMapsOperationCompleted = AddressOf Me.OnSaveVQSMapsOperationCompleted
            End If
            ' Starts the background call. Completion is reported through
            ' OnSaveVQSMapsOperationCompleted.
            Me.InvokeAsync("SaveVQSMaps", New Object() {vqsMaps}, Me.SaveVQSMapsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for SaveVQSMapsAsync.
        ''' </summary>
        Private Sub OnSaveVQSMapsOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome of the call is ignored.
            If (Not (Me.SaveVQSMapsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class outcome in SaveVQSMapsCompletedEventArgs and raises the
                ' event on the captured synchronization context.
                RaiseEvent SaveVQSMapsCompleted(Me, New SaveVQSMapsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPrepaymentEditCostSavingRepo" & _ 
            "rtData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetPrepaymentEditCostSavingReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' The action URI in the attribute above is built from two concatenated literals and
            ' must match the service exactly. The array order must be invokedFrom, selectedMonth,
            ' selectedYear. XmlSerializer writes the enum as its member name rather than its
            ' number, so the service's enum needs matching names. The month and year are sent
            ' unchecked; for example, a month of 13 reaches the service as 13.
            Dim results() As Object = Me.Invoke("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The report comes back as one string in the first result slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrepaymentEditCostSavingReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments in the same order as the blocking call. Only the way of waiting
            ' for the reply differs.
            Return Me.BeginInvoke("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrepaymentEditCostSavingReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the report string once the request has finished, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPrepaymentEditCostSavingReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Delegates to the four-argument overload with a Nothing userState.
            Me.GetPrepaymentEditCostSavingReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPrepaymentEditCostSavingReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The completion delegate for this report is built on first use and cached in its own
            ' field.
            If (Me.GetPrepaymentEditCostSavingReportDataOperationCompleted Is Nothing) Then
                Me.GetPrepaymentEditCostSavingReportDataOperationCompleted = AddressOf Me.OnGetPrepaymentEditCostSavingReportDataOperationCompleted
            End If
            ' The argument array is built exactly as in the blocking call, so all three styles
            ' send the same body.
            Me.InvokeAsync("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetPrepaymentEditCostSavingReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background report request ends, and turns it into the
        ''' GetPrepaymentEditCostSavingReportDataCompleted event.
        ''' </summary>
        Private Sub OnGetPrepaymentEditCostSavingReportDataOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed, the report result is discarded.
            If (Not (Me.GetPrepaymentEditCostSavingReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the report through the type-specific args, together with the
                ' caller's userState.
                RaiseEvent GetPrepaymentEditCostSavingReportDataCompleted(Me, New GetPrepaymentEditCostSavingReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorParticipantRatios", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorParticipantRatios(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean) As String
            ' startDate and enddate are written as xs:dateTime values that include their time of
            ' day, since no truncation to whole dates happens here. vendorId and isSummary follow
            ' in that fixed order.
            Dim results() As Object = Me.Invoke("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary})
            ' The ratios arrive as a single string in the first result slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorParticipantRatios(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the non-blocking form of GetVendorParticipantRatios, using the same four
            ' arguments followed by callback and asyncState.
            Return Me.BeginInvoke("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorParticipantRatios(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the ratios request and returns its string, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorParticipantRatiosAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean)
            ' Starts the event-based call with a Nothing userState.
            Me.GetVendorParticipantRatiosAsync(vendorId, startDate, enddate, isSummary, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorParticipantRatiosAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean, ByVal userState As Object)
            ' This operation's completion delegate is created once and reused for later calls.
            If (Me.GetVendorParticipantRatiosOperationCompleted Is Nothing) Then
                Me.GetVendorParticipantRatiosOperationCompleted = AddressOf Me.OnGetVendorParticipantRatiosOperationCompleted
            End If
            ' Hands the four arguments to the base class for a background call.
            Me.InvokeAsync("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary}, Me.GetVendorParticipantRatiosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion handler for GetVendorParticipantRatiosAsync.
        ''' </summary>
        Private Sub OnGetVendorParticipantRatiosOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.GetVendorParticipantRatiosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in GetVendorParticipantRatiosCompletedEventArgs.
                RaiseEvent GetVendorParticipantRatiosCompleted(Me, New GetVendorParticipantRatiosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampIssuanceFileListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetStampIssuanceFileListItems() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has zero elements.
            ' The request body is therefore just an empty wrapper element.
            Dim results() As Object = Me.Invoke("GetStampIssuanceFileListItems", New Object(-1) {})
            ' The list items arrive as one string in the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampIssuanceFileListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the parameterless request, again with an empty argument array.
            Return Me.BeginInvoke("GetStampIssuanceFileListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampIssuanceFileListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the request started by BeginGetStampIssuanceFileListItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceFileListItemsAsync()
            ' Starts the event-based call with a Nothing userState.
            Me.GetStampIssuanceFileListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceFileListItemsAsync(ByVal userState As Object)
            ' The completion delegate is created on the first call only.
            If (Me.GetStampIssuanceFileListItemsOperationCompleted Is Nothing) Then
                Me.GetStampIssuanceFileListItemsOperationCompleted = AddressOf Me.OnGetStampIssuanceFileListItemsOperationCompleted
            End If
            ' Parameterless background call, using the same empty array as the blocking form.
            Me.InvokeAsync("GetStampIssuanceFileListItems", New Object(-1) {}, Me.GetStampIssuanceFileListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that feeds the GetStampIssuanceFileListItemsCompleted event.
        ''' </summary>
        Private Sub OnGetStampIssuanceFileListItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there are no subscribers.
            If (Not (Me.GetStampIssuanceFileListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and userState.
                RaiseEvent GetStampIssuanceFileListItemsCompleted(Me, New GetStampIssuanceFileListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAveActualPriceComparisonListIt" & _ 
            "ems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetAveActualPriceComparisonListItems() As System.Data.DataSet
            ' Parameterless call that, unlike the string-returning operations in this class,
            ' yields a DataSet.
            Dim results() As Object = Me.Invoke("GetAveActualPriceComparisonListItems", New Object(-1) {})
            ' XmlSerializer rebuilds the DataSet from the schema and data sent in the reply. The
            ' first slot is cast to DataSet, and a Nothing result stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAveActualPriceComparisonListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DataSet request without blocking.
            Return Me.BeginInvoke("GetAveActualPriceComparisonListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAveActualPriceComparisonListItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet once the request finishes, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAveActualPriceComparisonListItemsAsync()
            ' Forwards with a Nothing userState.
            Me.GetAveActualPriceComparisonListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAveActualPriceComparisonListItemsAsync(ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation.
            If (Me.GetAveActualPriceComparisonListItemsOperationCompleted Is Nothing) Then
                Me.GetAveActualPriceComparisonListItemsOperationCompleted = AddressOf Me.OnGetAveActualPriceComparisonListItemsOperationCompleted
            End If
            ' Background call with no arguments.
            Me.InvokeAsync("GetAveActualPriceComparisonListItems", New Object(-1) {}, Me.GetAveActualPriceComparisonListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the DataSet request.
        ''' </summary>
        Private Sub OnGetAveActualPriceComparisonListItemsOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.GetAveActualPriceComparisonListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reaches subscribers through
                ' GetAveActualPriceComparisonListItemsCompletedEventArgs.
                RaiseEvent GetAveActualPriceComparisonListItemsCompleted(Me, New GetAveActualPriceComparisonListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighCostVendorSummaryByFITypeRe" & _ 
            "portData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetHighCostVendorSummaryByFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' This takes the same three arguments, in the same order, as
            ' GetPrepaymentEditCostSavingReportData, but targets its own action. Here too the
            ' action URI in the attribute is split across two literals that are joined.
            Dim results() As Object = Me.Invoke("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The report is returned as a string from the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighCostVendorSummaryByFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start using the same three-argument array.
            Return Me.BeginInvoke("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighCostVendorSummaryByFITypeReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the report request and returns its string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with a Nothing userState.
            Me.GetHighCostVendorSummaryByFITypeReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The completion delegate is created once per instance.
            If (Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted Is Nothing) Then
                Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted = AddressOf Me.OnGetHighCostVendorSummaryByFITypeReportDataOperationCompleted
            End If
            ' The argument array matches the blocking call, so the same request body is sent.
            Me.InvokeAsync("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the high-cost vendor report.
        ''' </summary>
        Private Sub OnGetHighCostVendorSummaryByFITypeReportDataOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed.
            If (Not (Me.GetHighCostVendorSummaryByFITypeReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for GetHighCostVendorSummaryByFITypeReportDataCompleted
                ' subscribers.
                RaiseEvent GetHighCostVendorSummaryByFITypeReportDataCompleted(Me, New GetHighCostVendorSummaryByFITypeReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorPeerGroupPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorPeerGroupPriceLists() As String
            ' Parameterless request whose price lists come back as one string.
            Dim results() As Object = Me.Invoke("GetVendorPeerGroupPriceLists", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorPeerGroupPriceLists(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking.
            Return Me.BeginInvoke("GetVendorPeerGroupPriceLists", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorPeerGroupPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the price lists string, or rethrows the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorPeerGroupPriceListsAsync()
            ' Forwards with a Nothing userState.
            Me.GetVendorPeerGroupPriceListsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorPeerGroupPriceListsAsync(ByVal userState As Object)
            ' The completion delegate is created on first use.
            If (Me.GetVendorPeerGroupPriceListsOperationCompleted Is Nothing) Then
                Me.GetVendorPeerGroupPriceListsOperationCompleted = AddressOf Me.OnGetVendorPeerGroupPriceListsOperationCompleted
            End If
            ' Background call with an empty argument array.
            Me.InvokeAsync("GetVendorPeerGroupPriceLists", New Object(-1) {}, Me.GetVendorPeerGroupPriceListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that raises GetVendorPeerGroupPriceListsCompleted.
        ''' </summary>
        Private Sub OnGetVendorPeerGroupPriceListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorPeerGroupPriceListsCompletedEvent) Is Nothing) Then
                ' Casts the base-class args in order to read the call's outcome.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorPeerGroupPriceListsCompleted(Me, New GetVendorPeerGroupPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplaintTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function GetComplaintTypes() As String
            ' Fetches the complaint types as a single string, with no arguments.
            Dim results() As Object = Me.Invoke("GetComplaintTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplaintTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetComplaintTypes.
            Return Me.BeginInvoke("GetComplaintTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplaintTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetComplaintTypes and returns its string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplaintTypesAsync()
            ' Forwards with a Nothing userState.
            Me.GetComplaintTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplaintTypesAsync(ByVal userState As Object)
            ' The completion delegate for GetComplaintTypes is created once and reused.
            If (Me.GetComplaintTypesOperationCompleted Is Nothing) Then
                Me.GetComplaintTypesOperationCompleted = AddressOf Me.OnGetComplaintTypesOperationCompleted
            End If
            ' Background call with no arguments.
            Me.InvokeAsync("GetComplaintTypes", New Object(-1) {}, Me.GetComplaintTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that turns the result into the GetComplaintTypesCompleted event.
        ''' </summary>
        Private Sub OnGetComplaintTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComplaintTypesCompletedEvent) Is Nothing) Then
                ' The base class passes its InvokeCompletedEventArgs as Object, so it is cast back
                ' here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in GetComplaintTypesCompletedEventArgs.
                RaiseEvent GetComplaintTypesCompleted(Me, New GetComplaintTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplaintType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <WIC.LocalCache.CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplaintType(ByVal complaintType As String) As String
            ' Sends one complaintType string to the SaveComplaintType action and blocks until the
            ' service replies.
            Dim results() As Object = Me.Invoke("SaveComplaintType", New Object() {complaintType})
            ' The reply string is read from the first result slot.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
