' Client-side SOAP calls to a remote food instrument service, covering active distribution items,
' price multipliers, MAR calculation methods, household signature checks and food limit lookups,
' all built on SoapHttpClientProtocol. Each operation is offered up to three ways: a blocking
' wrapper over Invoke, a Begin/End pair over the IAsyncResult pattern, and an event-based ...Async
' sub over InvokeAsync. The event-based path lazily caches a callback delegate in a per-operation
' field, and that callback raises the matching ...Completed event with the result, error,
' cancellation flag and user state. Every variant passes the operation name as a string, which the
' base class uses to find that operation's SOAP metadata, so the string must stay equal to the
' name of the attributed method.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace FoodInstrumentServices
Partial Public Class FoodInstrumentService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Overloads Function BeginGetActiveFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' New Object(-1) {} is a zero-length array (upper bound -1), so the request carries no
        ' parameter elements; callback and asyncState are used only by the IAsyncResult machinery
        ' and are never sent to the service.
        Return Me.BeginInvoke("GetActiveFoodDistributionItems", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndGetActiveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        ' EndInvoke waits for the call if it has not finished and rethrows any SOAP fault or
        ' transport error raised during it, so a failure surfaces here rather than in
        ' BeginGetActiveFoodDistributionItems. The IAsyncResult must be the one returned by that
        ' Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Element 0 of the response array is the return value; CType of Nothing yields Nothing,
        ' while a value of another runtime type raises InvalidCastException.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetActiveFoodDistributionItemsAsync()
        ' Passes Nothing as the user state, so a caller of this overload cannot tell overlapping
        ' calls apart in the Completed handler or target one with CancelAsync.
        Me.GetActiveFoodDistributionItemsAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetActiveFoodDistributionItemsAsync(ByVal userState As Object)
        ' The completion delegate is created on the first asynchronous call and kept in the field,
        ' so later calls reuse the same instance instead of allocating a new one each time.
        If (Me.GetActiveFoodDistributionItemsOperationCompleted Is Nothing) Then
            Me.GetActiveFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetActiveFoodDistributionItemsOperationCompleted
        End If
        ' InvokeAsync returns at once, and the delegate runs later through the synchronization
        ' context captured at this call. On a Windows Forms UI thread, for example, the Completed
        ' handler therefore runs on that UI thread.
        Me.InvokeAsync("GetActiveFoodDistributionItems", New Object(-1) {}, Me.GetActiveFoodDistributionItemsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the completion data from the base class as a plain Object and turns it into the
    ''' strongly typed event for this operation.
    ''' </summary>
    Private Sub OnGetActiveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
        ' VB keeps an event's handlers in a hidden field named after the event plus "Event".
        ' Testing it skips building event arguments when nobody has subscribed, and in that case
        ' the outcome, including any error, is dropped without notice.
        If (Not (Me.GetActiveFoodDistributionItemsCompletedEvent) Is Nothing) Then
            ' The cast relies on InvokeAsync always handing its callback an
            ' InvokeCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is the whole response array, not just element 0. It travels with Error and
            ' Cancelled so a handler can check those before it reads the result.
            RaiseEvent GetActiveFoodDistributionItemsCompleted(Me, New GetActiveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMultipliers", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetMultipliers(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object) As String
        ' The four values go in signature order; with the wrapped parameter style each array
        ' position maps onto the parameter at the same position. Reordering the array without the
        ' signature would send values under the wrong element names. The three Object-typed flags
        ' are serialized by the runtime type of whatever the caller passes.
        Dim results() As Object = Me.Invoke("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView})
        ' The reply is a single String, and any parsing of its content is left to the caller.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginGetMultipliers(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Builds the same parameter array as the blocking call, so both paths send identical
        ' requests for the same arguments.
        Return Me.BeginInvoke("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndGetMultipliers(ByVal asyncResult As System.IAsyncResult) As String
        ' Faults from the multiplier request are rethrown here, not from BeginGetMultipliers, so
        ' error handling belongs around this call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetMultipliersAsync(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object)
        ' Forwards all four arguments unchanged and only adds Nothing as the user state.
        Me.GetMultipliersAsync(pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetMultipliersAsync(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
        ' Same lazy caching as the other operations; each operation keeps its own delegate field,
        ' so completions of different operations never share a handler.
        If (Me.GetMultipliersOperationCompleted Is Nothing) Then
            Me.GetMultipliersOperationCompleted = AddressOf Me.OnGetMultipliersOperationCompleted
        End If
        ' The four arguments are captured in a new array at call time, so changing the caller's
        ' variables afterwards does not change what is sent.
        Me.InvokeAsync("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView}, Me.GetMultipliersOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetMultipliersCompleted only; a handler for any other operation's event never sees
    ''' this result.
    ''' </summary>
    Private Sub OnGetMultipliersOperationCompleted(ByVal arg As Object)
        ' When no handler is attached, a completed or failed multiplier request leaves no trace.
        If (Not (Me.GetMultipliersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The user state given to GetMultipliersAsync comes back unchanged in the event
            ' arguments, which is how a handler matches a result to its request.
            RaiseEvent GetMultipliersCompleted(Me, New GetMultipliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveVendorFoodPriceMultiplier", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveVendorFoodPriceMultiplier(ByVal ds As System.Data.DataSet) As String
        ' The DataSet goes through its own XML serialization, which writes its schema along with
        ' the data, so the request grows with both the number of rows and the number of columns.
        Dim results() As Object = Me.Invoke("SaveVendorFoodPriceMultiplier", New Object() {ds})
        ' The service's reply comes back as a String and is returned as is; the calls here never
        ' check its content.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginSaveVendorFoodPriceMultiplier(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The DataSet is placed in the array by reference, so changing it before the request is
        ' serialized could change what is sent.
        Return Me.BeginInvoke("SaveVendorFoodPriceMultiplier", New Object() {ds}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndSaveVendorFoodPriceMultiplier(ByVal asyncResult As System.IAsyncResult) As String
        ' The End call for the save rethrows any error from the request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveVendorFoodPriceMultiplierAsync(ByVal ds As System.Data.DataSet)
        ' Uses Nothing as the user state for the save.
        Me.SaveVendorFoodPriceMultiplierAsync(ds, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveVendorFoodPriceMultiplierAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
        ' Lazily creates and caches the save's completion delegate.
        If (Me.SaveVendorFoodPriceMultiplierOperationCompleted Is Nothing) Then
            Me.SaveVendorFoodPriceMultiplierOperationCompleted = AddressOf Me.OnSaveVendorFoodPriceMultiplierOperationCompleted
        End If
        ' The DataSet is serialized only when the request goes out, not when this line runs.
        Me.InvokeAsync("SaveVendorFoodPriceMultiplier", New Object() {ds}, Me.SaveVendorFoodPriceMultiplierOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the base class's completion data into the typed save event.
    ''' </summary>
    Private Sub OnSaveVendorFoodPriceMultiplierOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the outcome of the save is lost.
        If (Not (Me.SaveVendorFoodPriceMultiplierCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A handler should read Error before trusting the result, because a failed save still
            ' raises this event.
            RaiseEvent SaveVendorFoodPriceMultiplierCompleted(Me, New SaveVendorFoodPriceMultiplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/CheckForCurrentHouseholdSignatu"& _ 
        "re", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CheckForCurrentHouseholdSignature(ByVal stateWicId As String) As String
        ' The SOAP action in the attribute is split across two source lines with &. The joined
        ' text must equal the action the service expects, because it is sent as the SOAPAction
        ' header.
        Dim results() As Object = Me.Invoke("CheckForCurrentHouseholdSignature", New Object() {stateWicId})
        ' The household check returns its answer as a String, so any status it carries has to be
        ' read by the caller.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginCheckForCurrentHouseholdSignature(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends stateWicId as the only parameter element.
        Return Me.BeginInvoke("CheckForCurrentHouseholdSignature", New Object() {stateWicId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndCheckForCurrentHouseholdSignature(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the household check.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CheckForCurrentHouseholdSignatureAsync(ByVal stateWicId As String)
        ' Uses Nothing as the user state.
        Me.CheckForCurrentHouseholdSignatureAsync(stateWicId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CheckForCurrentHouseholdSignatureAsync(ByVal stateWicId As String, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.CheckForCurrentHouseholdSignatureOperationCompleted Is Nothing) Then
            Me.CheckForCurrentHouseholdSignatureOperationCompleted = AddressOf Me.OnCheckForCurrentHouseholdSignatureOperationCompleted
        End If
        ' The callback runs on the captured synchronization context once the reply arrives.
        Me.InvokeAsync("CheckForCurrentHouseholdSignature", New Object() {stateWicId}, Me.CheckForCurrentHouseholdSignatureOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the completion data into the typed household check event.
    ''' </summary>
    Private Sub OnCheckForCurrentHouseholdSignatureOperationCompleted(ByVal arg As Object)
        ' Unsubscribed completions are ignored.
        If (Not (Me.CheckForCurrentHouseholdSignatureCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed through unchanged.
            RaiseEvent CheckForCurrentHouseholdSignatureCompleted(Me, New CheckForCurrentHouseholdSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMARCalculationMethods", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMARCalculationMethods(ByVal includeUPCs As Boolean) As String
        ' includeUPCs is a Boolean, so it is always sent with a value, unlike the Object-typed
        ' flags of GetMultipliers.
        Dim results() As Object = Me.Invoke("GetMARCalculationMethods", New Object() {includeUPCs})
        ' Whatever structure the returned String holds is not interpreted here.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginGetMARCalculationMethods(ByVal includeUPCs As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same single-parameter array as the blocking call.
        Return Me.BeginInvoke("GetMARCalculationMethods", New Object() {includeUPCs}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndGetMARCalculationMethods(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetMARCalculationMethodsAsync(ByVal includeUPCs As Boolean)
        ' Uses Nothing as the user state.
        Me.GetMARCalculationMethodsAsync(includeUPCs, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetMARCalculationMethodsAsync(ByVal includeUPCs As Boolean, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.GetMARCalculationMethodsOperationCompleted Is Nothing) Then
            Me.GetMARCalculationMethodsOperationCompleted = AddressOf Me.OnGetMARCalculationMethodsOperationCompleted
        End If
        ' The Boolean is boxed into the Object array; its type is kept for serialization.
        Me.InvokeAsync("GetMARCalculationMethods", New Object() {includeUPCs}, Me.GetMARCalculationMethodsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed event for the MAR method lookup.
    ''' </summary>
    Private Sub OnGetMARCalculationMethodsOperationCompleted(ByVal arg As Object)
        ' Skips all work when no handler is attached.
        If (Not (Me.GetMARCalculationMethodsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler receives the whole response array and the error, if any.
            RaiseEvent GetMARCalculationMethodsCompleted(Me, New GetMARCalculationMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveMARCalculationMethods", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveMARCalculationMethods(ByVal dsXML As String) As String
        ' Unlike SaveVendorFoodPriceMultiplier, this takes a data set already rendered as XML
        ' text. It is sent as an ordinary string element, so its markup is escaped rather than
        ' embedded.
        Dim results() As Object = Me.Invoke("SaveMARCalculationMethods", New Object() {dsXML})
        ' The save's reply comes back as a String; this call never inspects it.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginSaveMARCalculationMethods(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Passes the XML text through untouched; nothing checks that it is well formed.
        Return Me.BeginInvoke("SaveMARCalculationMethods", New Object() {dsXML}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndSaveMARCalculationMethods(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the save.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveMARCalculationMethodsAsync(ByVal dsXML As String)
        ' Uses Nothing as the user state.
        Me.SaveMARCalculationMethodsAsync(dsXML, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveMARCalculationMethodsAsync(ByVal dsXML As String, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.SaveMARCalculationMethodsOperationCompleted Is Nothing) Then
            Me.SaveMARCalculationMethodsOperationCompleted = AddressOf Me.OnSaveMARCalculationMethodsOperationCompleted
        End If
        ' The XML text is captured in the parameter array when the call is started.
        Me.InvokeAsync("SaveMARCalculationMethods", New Object() {dsXML}, Me.SaveMARCalculationMethodsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed event for the MAR methods save.
    ''' </summary>
    Private Sub OnSaveMARCalculationMethodsOperationCompleted(ByVal arg As Object)
        ' An unhandled failure of the save goes unreported.
        If (Not (Me.SaveMARCalculationMethodsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A handler should read Error before the result.
            RaiseEvent SaveMARCalculationMethodsCompleted(Me, New SaveMARCalculationMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/CheckVendorFoodPriceMultipliers", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String) As String
        ' The two ID lists are sent exactly as passed; their delimiter and format are whatever the
        ' caller and the service agree on, since nothing here splits or checks them.
        Dim results() As Object = Me.Invoke("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs})
        ' Returns the service's String reply unparsed.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginCheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two-element array, primary IDs first, as the blocking call.
        Return Me.BeginInvoke("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndCheckVendorFoodPriceMultipliers(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the check.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CheckVendorFoodPriceMultipliersAsync(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String)
        ' Uses Nothing as the user state.
        Me.CheckVendorFoodPriceMultipliersAsync(pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CheckVendorFoodPriceMultipliersAsync(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.CheckVendorFoodPriceMultipliersOperationCompleted Is Nothing) Then
            Me.CheckVendorFoodPriceMultipliersOperationCompleted = AddressOf Me.OnCheckVendorFoodPriceMultipliersOperationCompleted
        End If
        ' Argument order must match the signature for the wrapped parameter mapping.
        Me.InvokeAsync("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs}, Me.CheckVendorFoodPriceMultipliersOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed event for the multiplier check.
    ''' </summary>
    Private Sub OnCheckVendorFoodPriceMultipliersOperationCompleted(ByVal arg As Object)
        ' Does nothing when no handler is attached.
        If (Not (Me.CheckVendorFoodPriceMultipliersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event arguments carry the caller's user state back for matching.
            RaiseEvent CheckVendorFoodPriceMultipliersCompleted(Me, New CheckVendorFoodPriceMultipliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemLimitInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer) As String
        ' The eight values follow the signature's order. FPIII travels as a Boolean and FoodItemID
        ' as an Integer, while the rest are strings, so an ID such as AgeCategoryID is sent as
        ' whatever text the caller supplies. Swapping two of the string arguments would compile
        ' and still send the wrong values.
        Dim results() As Object = Me.Invoke("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID})
        ' The limit information comes back as one String for the caller to parse.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginGetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same eight-element array, in the same order, as the blocking call.
        Return Me.BeginInvoke("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndGetFoodItemLimitInfo(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the limit lookup.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetFoodItemLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer)
        ' Forwards all eight arguments and adds Nothing as the user state.
        Me.GetFoodItemLimitInfoAsync(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetFoodItemLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.GetFoodItemLimitInfoOperationCompleted Is Nothing) Then
            Me.GetFoodItemLimitInfoOperationCompleted = AddressOf Me.OnGetFoodItemLimitInfoOperationCompleted
        End If
        ' Each call gets its own new parameter array, so calls that overlap do not share argument
        ' storage.
        Me.InvokeAsync("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID}, Me.GetFoodItemLimitInfoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed event for the food item limit lookup.
    ''' </summary>
    Private Sub OnGetFoodItemLimitInfoOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the result is dropped.
        If (Not (Me.GetFoodItemLimitInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler receives Results, Error, Cancelled and the caller's user state.
            RaiseEvent GetFoodItemLimitInfoCompleted(Me, New GetFoodItemLimitInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <CompressionSoapExtension(),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBaseCatLimitInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean) As String
        ' These six values share their first five positions with GetFoodItemLimitInfo but end with
        ' ActiveOnly instead of StateWicID, BaseCatID and FoodItemID. Code adapted from that call
        ' must drop those three trailing values, not just rename them.
        Dim results() As Object = Me.Invoke("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly})
        ' Returns the category limit reply as an unparsed String.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Function BeginGetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same six-element array as the blocking call.
        Return Me.BeginInvoke("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Overloads Function EndGetBaseCatLimitInfo(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the category lookup.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetBaseCatLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean)
        ' Uses Nothing as the user state.
        Me.GetBaseCatLimitInfoAsync(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetBaseCatLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean, ByVal userState As Object)
        ' Caches the delegate on first use.
        If (Me.GetBaseCatLimitInfoOperationCompleted Is Nothing) Then
            Me.GetBaseCatLimitInfoOperationCompleted = AddressOf Me.OnGetBaseCatLimitInfoOperationCompleted
        End If
        ' The call returns at once; the result arrives through GetBaseCatLimitInfoCompleted.
        Me.InvokeAsync("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly}, Me.GetBaseCatLimitInfoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed event for the category limit lookup.
    ''' </summary>
    Private Sub OnGetBaseCatLimitInfoOperationCompleted(ByVal arg As Object)
        ' Skips building the arguments when nobody listens.
        If (Not (Me.GetBaseCatLimitInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The result, error, cancellation flag and user state are passed through unchanged.
            RaiseEvent GetBaseCatLimitInfoCompleted(Me, New GetBaseCatLimitInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
End Namespace
