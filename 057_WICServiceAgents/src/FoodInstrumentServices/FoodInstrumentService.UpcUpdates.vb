' Client-side SOAP proxy members that send UPC and food distribution item requests to a remote web
' service and return its replies, as strings except one DataSet result. Each operation comes in up
' to three calling styles, all built on the base SoapHttpClientProtocol: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async method
' through InvokeAsync. The event-based path keeps per-operation state: a completion delegate field
' created on first use, and an event whose handlers receive the outcome. Arguments are packed in
' declared order, because the base class maps them to SOAP elements by position.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Data

Imports WIC.ServiceAgents.NonWicServices


Namespace FoodInstrumentServices

Partial Public Class FoodInstrumentService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Function BeginGetAllUPCsDataset(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' New Object(-1) {} builds an empty array, since an upper bound of -1 gives zero elements,
        ' so the request carries no parameters. The string must name an operation declared on this
        ' class with SOAP metadata, because the base class reads its mapping from that method. The
        ' returned IAsyncResult must later be handed to EndGetAllUPCsDataset.
        Return Me.BeginInvoke("GetAllUPCsDataset", New Object(-1) {}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetAllUPCsDataset(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call is still running. It rethrows any transport error or SOAP
        ' fault here, not when the call was begun.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Slot 0 of the results array holds the operation's return value; CType converts it to
        ' String, and a Nothing return stays Nothing.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetAllUPCsDatasetAsync()
        ' Starts the call with no userState, so the completed event reports UserState as Nothing
        ' and this call cannot be told apart from others of the same operation.
        Me.GetAllUPCsDatasetAsync(Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetAllUPCsDatasetAsync(ByVal userState As Object)
        ' The completion delegate is created only on the first asynchronous call and then reused,
        ' so every GetAllUPCsDatasetAsync call on this instance funnels into the same handler.
        If (Me.GetAllUPCsDatasetOperationCompleted Is Nothing) Then
            Me.GetAllUPCsDatasetOperationCompleted = AddressOf Me.OnGetAllUPCsDatasetOperationCompleted
        End If
        ' InvokeAsync returns at once. When the reply arrives, the base class calls the delegate
        ' through the asynchronous operation it captured, so in a UI app the callback runs on the
        ' thread that started the call. A distinct userState for each concurrent call lets
        ' handlers match replies to requests.
        Me.InvokeAsync("GetAllUPCsDataset", New Object(-1) {}, Me.GetAllUPCsDatasetOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Bridges the base class callback to the public GetAllUPCsDatasetCompleted event, wrapping the
    ''' raw InvokeCompletedEventArgs in this operation's own event args type.
    ''' </summary>
    Private Sub OnGetAllUPCsDatasetOperationCompleted(ByVal arg As Object)
        ' GetAllUPCsDatasetCompletedEvent is the hidden backing field Visual Basic creates for the
        ' event. It is Nothing while no handler is attached, in which case no event args are built
        ' and the reply is dropped.
        If (Not (Me.GetAllUPCsDatasetCompletedEvent) Is Nothing) Then
            ' The base class delivers an InvokeCompletedEventArgs as the callback argument; the
            ' cast would throw if anything else were passed.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed or
            ' cancelled call still raises the event and handlers learn of it through Error or
            ' Cancelled.
            RaiseEvent GetAllUPCsDatasetCompleted(Me, New GetAllUPCsDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Marks DeleteUPC as a document/literal SOAP operation. The SOAPAction header carries the
    ''' first string, and with the wrapped style the UpcXml argument is sent as a child of a
    ''' DeleteUPC element in the given request namespace. CompressionSoapExtension is also attached
    ''' to this call's SOAP pipeline.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteUPC", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function DeleteUPC(ByVal UpcXml As String) As String
        ' Invoke blocks the calling thread until the response arrives, and throws on a fault.
        ' UpcXml is sent as the text of one string element, so any XML markup inside it is escaped
        ' by the serializer rather than embedded as nested elements.
        Dim results() As Object = Me.Invoke("DeleteUPC", New Object() {UpcXml})
        ' The service's string reply comes back in slot 0 and is returned without any
        ' interpretation by the proxy.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginDeleteUPC(ByVal UpcXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends the same request as DeleteUPC without blocking. The callback, if given, runs when
        ' the call finishes, and asyncState comes back on the IAsyncResult.
        Return Me.BeginInvoke("DeleteUPC", New Object() {UpcXml}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndDeleteUPC(ByVal asyncResult As System.IAsyncResult) As String
        ' Must receive the IAsyncResult from BeginDeleteUPC; a fault raised by the service
        ' surfaces here as an exception.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub DeleteUPCAsync(ByVal UpcXml As String)
        ' Convenience overload that forwards Nothing as userState.
        Me.DeleteUPCAsync(UpcXml, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub DeleteUPCAsync(ByVal UpcXml As String, ByVal userState As Object)
        ' One-time creation of the shared completion delegate for DeleteUPC; later calls skip this
        ' branch.
        If (Me.DeleteUPCOperationCompleted Is Nothing) Then
            Me.DeleteUPCOperationCompleted = AddressOf Me.OnDeleteUPCOperationCompleted
        End If
        ' Each call sends its own one-element argument array, and calls are not queued.
        ' DeleteUPCAsync(a, 1) followed by DeleteUPCAsync(b, 2) can finish in either order, and
        ' handlers see UserState 1 or 2 to tell which one finished.
        Me.InvokeAsync("DeleteUPC", New Object() {UpcXml}, Me.DeleteUPCOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteUPCOperationCompleted(ByVal arg As Object)
        ' Skips building DeleteUPCCompletedEventArgs when nobody subscribes to DeleteUPCCompleted.
        If (Not (Me.DeleteUPCCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised once per finished call, including calls that failed or were cancelled.
            RaiseEvent DeleteUPCCompleted(Me, New DeleteUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveUPC", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function SaveUPC(ByVal UpcXml As String) As String
        ' Sends one UPC's XML text and waits for the string reply. The array holds exactly one
        ' element, matching SaveUPC's single parameter, and a Nothing UpcXml still fills that
        ' slot.
        Dim results() As Object = Me.Invoke("SaveUPC", New Object() {UpcXml})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginSaveUPC(ByVal UpcXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin half of the SaveUPC pair; the reply can only be read by passing this IAsyncResult
        ' to EndSaveUPC.
        Return Me.BeginInvoke("SaveUPC", New Object() {UpcXml}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndSaveUPC(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the SaveUPC call tied to asyncResult completes, then rethrows its failure
        ' or yields its reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub SaveUPCAsync(ByVal UpcXml As String)
        ' Every call from here reports a Nothing UserState. Callers that start several saves at
        ' once should use the two-argument overload with distinct states.
        Me.SaveUPCAsync(UpcXml, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SaveUPCAsync(ByVal UpcXml As String, ByVal userState As Object)
        ' The delegate field is reused across calls; only the first SaveUPCAsync call assigns it.
        If (Me.SaveUPCOperationCompleted Is Nothing) Then
            Me.SaveUPCOperationCompleted = AddressOf Me.OnSaveUPCOperationCompleted
        End If
        ' Non-blocking send of the same request that SaveUPC makes; the reply arrives through
        ' OnSaveUPCOperationCompleted.
        Me.InvokeAsync("SaveUPC", New Object() {UpcXml}, Me.SaveUPCOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs when a SaveUPCAsync call ends, whether by success, fault or cancellation.
    ''' </summary>
    Private Sub OnSaveUPCOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveUPCCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base class results in SaveUPCCompletedEventArgs, so handlers of
            ' SaveUPCCompleted receive the reply along with Error, Cancelled and the caller's
            ' userState.
            RaiseEvent SaveUPCCompleted(Me, New SaveUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveUPCs", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function SaveUPCs(ByVal UpcsXml As String) As String
        ' Batch counterpart of SaveUPC. UpcsXml carries the whole set in one string, so everything
        ' travels in a single request and one string reply comes back for it.
        Dim results() As Object = Me.Invoke("SaveUPCs", New Object() {UpcsXml})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginSaveUPCs(ByVal UpcsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the batch save without blocking; pair it with EndSaveUPCs.
        Return Me.BeginInvoke("SaveUPCs", New Object() {UpcsXml}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndSaveUPCs(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any failure of the batch call; on success, slot 0 holds the reply text.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub SaveUPCsAsync(ByVal UpcsXml As String)
        Me.SaveUPCsAsync(UpcsXml, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SaveUPCsAsync(ByVal UpcsXml As String, ByVal userState As Object)
        ' The SaveUPCs delegate is set once and shared by all later SaveUPCsAsync calls on this
        ' instance.
        If (Me.SaveUPCsOperationCompleted Is Nothing) Then
            Me.SaveUPCsOperationCompleted = AddressOf Me.OnSaveUPCsOperationCompleted
        End If
        ' The batch XML is sent as one argument, and the completion delegate assigned above
        ' carries the reply back.
        Me.InvokeAsync("SaveUPCs", New Object() {UpcsXml}, Me.SaveUPCsOperationCompleted, userState)
    End Sub

    Private Sub OnSaveUPCsOperationCompleted(ByVal arg As Object)
        ' With no handler on SaveUPCsCompleted, the finished call is silently ignored.
        If (Not (Me.SaveUPCsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass straight into
            ' SaveUPCsCompletedEventArgs.
            RaiseEvent SaveUPCsCompleted(Me, New SaveUPCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodDistributionItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function SaveFoodDistributionItems(ByVal FDIsXml As String) As String
        ' FDIsXml travels as a single string argument, like the UPC saves, and the call blocks
        ' until the service answers or faults.
        Dim results() As Object = Me.Invoke("SaveFoodDistributionItems", New Object() {FDIsXml})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginSaveFoodDistributionItems(ByVal FDIsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start; asyncState is returned on the IAsyncResult for the caller's own
        ' bookkeeping.
        Return Me.BeginInvoke("SaveFoodDistributionItems", New Object() {FDIsXml}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndSaveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for the matching BeginSaveFoodDistributionItems call, then rethrows its failure or
        ' returns its reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub SaveFoodDistributionItemsAsync(ByVal FDIsXml As String)
        Me.SaveFoodDistributionItemsAsync(FDIsXml, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub SaveFoodDistributionItemsAsync(ByVal FDIsXml As String, ByVal userState As Object)
        ' One delegate per instance for this operation, assigned on first use.
        If (Me.SaveFoodDistributionItemsOperationCompleted Is Nothing) Then
            Me.SaveFoodDistributionItemsOperationCompleted = AddressOf Me.OnSaveFoodDistributionItemsOperationCompleted
        End If
        ' The argument array matches the synchronous method, with FDIsXml as its only element.
        Me.InvokeAsync("SaveFoodDistributionItems", New Object() {FDIsXml}, Me.SaveFoodDistributionItemsOperationCompleted, userState)
    End Sub

    Private Sub OnSaveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
        ' Without subscribers to SaveFoodDistributionItemsCompleted, the result is discarded here.
        If (Not (Me.SaveFoodDistributionItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive the reply and the outcome through
            ' SaveFoodDistributionItemsCompletedEventArgs.
            RaiseEvent SaveFoodDistributionItemsCompleted(Me, New SaveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateUpc", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function UpdateUpc(ByVal upcCd As String, ByVal upcDescription As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String) As String
        ' The 30 arguments are packed in declared order because Invoke maps them to SOAP elements
        ' by position: 23 strings, then the six Boolean update flags, then aplTypes. Swapping two
        ' entries of the same type, such as startDate and endDate, would still compile and send,
        ' but each value would go under the other's element name. Dates, prices and quantities go
        ' as text the proxy neither parses nor checks; the Booleans are boxed and written as true
        ' or false.
        Dim results() As Object = Me.Invoke("UpdateUpc", New Object() {upcCd, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes})
        ' A single string reply is returned.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginUpdateUpc(ByVal upcCd As String, ByVal upcDescription As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Must list the same 30 values in the same order as UpdateUpc, followed only by callback
        ' and asyncState, which stay local and are not sent to the service.
        Return Me.BeginInvoke("UpdateUpc", New Object() {upcCd, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndUpdateUpc(ByVal asyncResult As System.IAsyncResult) As String
        ' Completes a BeginUpdateUpc call, rethrowing any fault.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub UpdateUpcAsync(ByVal upcCd As String, ByVal upcDescription As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String)
        ' Repeats all 30 values and appends Nothing as userState. A change to the parameter list
        ' has to be made in every UpdateUpc member, because each one builds its own argument
        ' array.
        Me.UpdateUpcAsync(upcCd, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub UpdateUpcAsync(ByVal upcCd As String, ByVal upcDescription As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String, ByVal userState As Object)
        ' Created once, then shared by every UpdateUpcAsync call on this instance.
        If (Me.UpdateUpcOperationCompleted Is Nothing) Then
            Me.UpdateUpcOperationCompleted = AddressOf Me.OnUpdateUpcOperationCompleted
        End If
        ' The argument order here must stay identical to the synchronous UpdateUpc array.
        Me.InvokeAsync("UpdateUpc", New Object() {upcCd, upcDescription, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes}, Me.UpdateUpcOperationCompleted, userState)
    End Sub

    Private Sub OnUpdateUpcOperationCompleted(ByVal arg As Object)
        ' UpdateUpcCompletedEventArgs is built and the event raised only when UpdateUpcCompleted
        ' has handlers.
        If (Not (Me.UpdateUpcCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateUpcCompleted(Me, New UpdateUpcCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateMultipleUpc", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function UpdateMultipleUpc(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String) As String
        ' Same shape as UpdateUpc, with two differences: upcNumbers replaces upcCd as the first
        ' argument, and there is no upcDescription. That gives 29 values: 22 strings, six Booleans
        ' and aplTypes. All target codes travel in the one upcNumbers string, which the proxy does
        ' not split or count, so one request carries the whole set and one string reply returns.
        Dim results() As Object = Me.Invoke("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginUpdateMultipleUpc(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keeps the 29-value order of UpdateMultipleUpc; callback and asyncState are not part of
        ' the request.
        Return Me.BeginInvoke("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndUpdateMultipleUpc(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows a failure of the bulk update, or returns slot 0 as a string.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub UpdateMultipleUpcAsync(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String)
        ' Passes Nothing as userState after the 29 values.
        Me.UpdateMultipleUpcAsync(upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub UpdateMultipleUpcAsync(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String, ByVal userState As Object)
        ' Per-instance completion delegate for this operation, assigned on first use.
        If (Me.UpdateMultipleUpcOperationCompleted Is Nothing) Then
            Me.UpdateMultipleUpcOperationCompleted = AddressOf Me.OnUpdateMultipleUpcOperationCompleted
        End If
        ' Must mirror the synchronous argument array exactly, since position decides which SOAP
        ' element each value fills.
        Me.InvokeAsync("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems, aplTypes}, Me.UpdateMultipleUpcOperationCompleted, userState)
    End Sub

    Private Sub OnUpdateMultipleUpcOperationCompleted(ByVal arg As Object)
        ' Event args are built only if UpdateMultipleUpcCompleted has subscribers.
        If (Not (Me.UpdateMultipleUpcCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the outcome and userState to handlers, including for failed or cancelled
            ' calls.
            RaiseEvent UpdateMultipleUpcCompleted(Me, New UpdateMultipleUpcCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    ''' <summary>
    ''' get ebt history dates
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEbtAuthorizedUpcHistoryDates", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function GetEbtAuthorizedUpcHistoryDates() As DataSet
        ' Blocks until the service replies. The empty argument array means the request carries no
        ' parameters.
        Dim results() As Object = Me.Invoke("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {})
        ' Slot 0 is deserialized into a DataSet by the SOAP serializer. CType only casts it, so a
        ' Nothing reply yields Nothing, and callers must check for that before reading tables.
        Return CType(results(0), DataSet)
    End Function

End Class

End Namespace
