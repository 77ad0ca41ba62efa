' Client-side calls for a remote food-instrument SOAP service: deleting food prescriptions,
' fetching two reconciliation DataSets for a date range, looking up a base food limit, triggering
' two file transmissions, and four EBT issuance ID and cross-reference operations. Each operation
' is offered in three calling styles, and all three go through the inherited
' SoapHttpClientProtocol plumbing. The synchronous method calls Invoke and unpacks element 0. The
' Begin/End pair follows the IAsyncResult pattern through BeginInvoke and EndInvoke. The Async
' overloads call InvokeAsync with a completion delegate cached in a per-operation field, and that
' delegate raises the matching Completed event. All three styles of one operation send the same
' operation name and the same positional argument array, so they must change together.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action URI and both namespaces must match the service contract exactly. Literal use
        ''' with Wrapped style puts the single stateWicId argument inside an element named after the
        ''' operation. CompressionSoapExtensionAttribute is applied as well, so this call runs with
        ''' that extension attached.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteFoodPrescriptions(ByVal stateWicId As String)
            ' Invoke looks up this method's metadata by the name string, so the string must equal
            ' the method name. No result is read, but a SOAP fault from the server still surfaces
            ' here as an exception.
            Me.Invoke("DeleteFoodPrescriptions", New Object() {stateWicId})
        End Sub
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later go to
        ''' EndDeleteFoodPrescriptions to finish the call and observe any error.
        ''' </summary>
        Public Function BeginDeleteFoodPrescriptions(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPrescriptions", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits for the request to finish and rethrows any failure from it. The result
        ''' array is ignored because the operation returns nothing.
        ''' </summary>
        Public Sub EndDeleteFoodPrescriptions(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state, so handlers cannot tell overlapping calls from this
        ''' overload apart by UserState.
        ''' </summary>
        Public Overloads Sub DeleteFoodPrescriptionsAsync(ByVal stateWicId As String)
            Me.DeleteFoodPrescriptionsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and reused afterwards, so every
            ' asynchronous DeleteFoodPrescriptions call routes to the same handler.
            If (Me.DeleteFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.DeleteFoodPrescriptionsOperationCompleted = AddressOf Me.OnDeleteFoodPrescriptionsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, it calls the cached delegate
            ' with InvokeCompletedEventArgs that carry the error, the cancellation flag and this
            ' userState.
            Me.InvokeAsync("DeleteFoodPrescriptions", New Object() {stateWicId}, Me.DeleteFoodPrescriptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            ' DeleteFoodPrescriptionsCompletedEvent is the backing field of the
            ' DeleteFoodPrescriptionsCompleted event. Nothing means no subscriber, so the outcome
            ' is dropped without building event args.
            If (Not (Me.DeleteFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs suffices because there is no return value. A
                ' failed call reaches the handler through Error instead of being thrown.
                RaiseEvent DeleteFoodPrescriptionsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two literals only for length, and the joined text is
        ''' what the server matches. StartDate and EndDate are sent in that order as Date values.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOneToOneReconcilia"& _ 
            "tionReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOneToOneReconciliationReportData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' For an operation with a return value and no out parameters, Invoke returns a
            ' one-element array, and element 0 is the deserialized return value.
            Dim results() As Object = Me.Invoke("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate})
            ' If element 0 is Nothing, CType gives Nothing rather than throwing, so callers should
            ' check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The argument array must list StartDate before EndDate, as in the synchronous call,
        ''' because values are paired with parameters by position.
        ''' </summary>
        Public Function BeginGetOneToOneReconciliationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any error from the request. Otherwise element 0 holds the DataSet
        ''' exactly as in the synchronous path.
        ''' </summary>
        Public Function EndGetOneToOneReconciliationReportData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetOneToOneReconciliationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetOneToOneReconciliationReportDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetOneToOneReconciliationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Lazily binds the completion handler once, as the other Async overloads do.
            If (Me.GetOneToOneReconciliationReportDataOperationCompleted Is Nothing) Then
                Me.GetOneToOneReconciliationReportDataOperationCompleted = AddressOf Me.OnGetOneToOneReconciliationReportDataOperationCompleted
            End If
            ' Both dates and userState are captured now. The handler runs only after the server
            ' replies or the call fails.
            Me.InvokeAsync("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate}, Me.GetOneToOneReconciliationReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOneToOneReconciliationReportDataOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is discarded here.
            If (Not (Me.GetOneToOneReconciliationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes to
                ' GetOneToOneReconciliationReportDataCompletedEventArgs instead of being unpacked,
                ' so handlers read the DataSet through that args object.
                RaiseEvent GetOneToOneReconciliationReportDataCompleted(Me, New GetOneToOneReconciliationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract shape as the report-data operation: two dates in, a DataSet out, with the
        ''' extension applied.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOneToOneReconcilia"& _ 
            "tionDirectDistData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOneToOneReconciliationDirectDistData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' The operation name string selects which server method runs. Copying this block for a
            ' new operation without changing the string would call the wrong operation.
            Dim results() As Object = Me.Invoke("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate})
            ' Element 0 is the DataSet. A missing one comes back as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' StartDate then EndDate, matching the synchronous signature position by position.
        ''' </summary>
        Public Function BeginGetOneToOneReconciliationDirectDistData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until completion when called before the request finishes, then returns the
        ''' DataSet or rethrows the failure.
        ''' </summary>
        Public Function EndGetOneToOneReconciliationDirectDistData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetOneToOneReconciliationDirectDistDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetOneToOneReconciliationDirectDistDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetOneToOneReconciliationDirectDistDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate is built only when the field is still Nothing.
            If (Me.GetOneToOneReconciliationDirectDistDataOperationCompleted Is Nothing) Then
                Me.GetOneToOneReconciliationDirectDistDataOperationCompleted = AddressOf Me.OnGetOneToOneReconciliationDirectDistDataOperationCompleted
            End If
            ' userState is returned unchanged in the completion args, which lets a handler match a
            ' reply to its request.
            Me.InvokeAsync("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate}, Me.GetOneToOneReconciliationDirectDistDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOneToOneReconciliationDirectDistDataOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before casting arg, since the cast and args object are only
            ' needed when someone listens.
            If (Not (Me.GetOneToOneReconciliationDirectDistDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are all passed through unaltered.
                RaiseEvent GetOneToOneReconciliationDirectDistDataCompleted(Me, New GetOneToOneReconciliationDirectDistDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments go out in this order: wicStatusCode, ageCategoryId, BFAmount,
        ''' basefoodcategoryid, postpartumId. Array positions must follow the parameter list,
        ''' because Invoke pairs each value with the parameter at the same position to name its
        ''' element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMaximumBaseFoodLim"& _ 
            "it", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer) As String
            ' Four inputs travel as strings and only postpartumId as an Integer, so any number
            ' formatting of the string inputs is the caller's job.
            Dim results() As Object = Me.Invoke("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId})
            ' The limit comes back as a String, not a number. Parsing it and handling Nothing are
            ' up to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five values in the same order, followed by the callback and asyncState used by the
        ''' IAsyncResult pattern.
        ''' </summary>
        Public Function BeginGetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from element 0 once the request has finished.
        ''' </summary>
        Public Function EndGetMaximumBaseFoodLimit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all five values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetMaximumBaseFoodLimitAsync(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer)
            Me.GetMaximumBaseFoodLimitAsync(wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId, Nothing)
        End Sub
        
        Public Overloads Sub GetMaximumBaseFoodLimitAsync(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer, ByVal userState As Object)
            ' One delegate per operation, created on first asynchronous use.
            If (Me.GetMaximumBaseFoodLimitOperationCompleted Is Nothing) Then
                Me.GetMaximumBaseFoodLimitOperationCompleted = AddressOf Me.OnGetMaximumBaseFoodLimitOperationCompleted
            End If
            ' The argument array is built exactly as in the synchronous call, so the server sees
            ' identical requests in both styles.
            Me.InvokeAsync("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId}, Me.GetMaximumBaseFoodLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaximumBaseFoodLimitOperationCompleted(ByVal arg As Object)
            ' Skips the work when nothing subscribes to GetMaximumBaseFoodLimitCompleted.
            If (Not (Me.GetMaximumBaseFoodLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result stays inside Results and is reached through the event args.
                RaiseEvent GetMaximumBaseFoodLimitCompleted(Me, New GetMaximumBaseFoodLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in the reverse order of the earlier operations, which has no
        ''' effect on behaviour. The compression extension attribute still applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/TransmitAPLFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function TransmitAPLFile() As String
            ' New Object(-1) {} is an empty array (upper bound -1), which is how this
            ' parameterless operation is invoked.
            Dim results() As Object = Me.Invoke("TransmitAPLFile", New Object(-1) {})
            ' The server's String reply from element 0 is returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Also sends an empty argument array, so only the callback and asyncState differ from the
        ''' synchronous call.
        ''' </summary>
        Public Function BeginTransmitAPLFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TransmitAPLFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any request failure, otherwise returns the String reply.
        ''' </summary>
        Public Function EndTransmitAPLFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub TransmitAPLFileAsync()
            Me.TransmitAPLFileAsync(Nothing)
        End Sub
        
        Public Overloads Sub TransmitAPLFileAsync(ByVal userState As Object)
            ' Binds OnTransmitAPLFileOperationCompleted once and keeps it in the field.
            If (Me.TransmitAPLFileOperationCompleted Is Nothing) Then
                Me.TransmitAPLFileOperationCompleted = AddressOf Me.OnTransmitAPLFileOperationCompleted
            End If
            ' Starts the parameterless request. Completion arrives later through the cached
            ' delegate.
            Me.InvokeAsync("TransmitAPLFile", New Object(-1) {}, Me.TransmitAPLFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransmitAPLFileOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is ignored.
            If (Not (Me.TransmitAPLFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results and status in TransmitAPLFileCompletedEventArgs for subscribers.
                RaiseEvent TransmitAPLFileCompleted(Me, New TransmitAPLFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameterless, string-returning contract as TransmitAPLFile, under a different
        ''' action URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/TransmitCatSubcatFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function TransmitCatSubcatFile() As String
            ' Empty argument array. Only the operation name distinguishes this request from
            ' TransmitAPLFile.
            Dim results() As Object = Me.Invoke("TransmitCatSubcatFile", New Object(-1) {})
            ' Element 0 is the reply string, or Nothing if the response held none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult must later go to EndTransmitCatSubcatFile.
        ''' </summary>
        Public Function BeginTransmitCatSubcatFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TransmitCatSubcatFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed, then unpacks element 0.
        ''' </summary>
        Public Function EndTransmitCatSubcatFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub TransmitCatSubcatFileAsync()
            Me.TransmitCatSubcatFileAsync(Nothing)
        End Sub
        
        Public Overloads Sub TransmitCatSubcatFileAsync(ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation.
            If (Me.TransmitCatSubcatFileOperationCompleted Is Nothing) Then
                Me.TransmitCatSubcatFileOperationCompleted = AddressOf Me.OnTransmitCatSubcatFileOperationCompleted
            End If
            ' Queues the request and returns without waiting.
            Me.InvokeAsync("TransmitCatSubcatFile", New Object(-1) {}, Me.TransmitCatSubcatFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransmitCatSubcatFileOperationCompleted(ByVal arg As Object)
            ' Proceeds only when TransmitCatSubcatFileCompleted has a subscriber.
            If (Not (Me.TransmitCatSubcatFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array to TransmitCatSubcatFileCompletedEventArgs.
                RaiseEvent TransmitCatSubcatFileCompleted(Me, New TransmitCatSubcatFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer FISetID and a MachineName string, and returns the issuance ID as a
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceGetNewIssuanceID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String) As String
            ' FISetID is boxed into the array first and MachineName second, matching the parameter
            ' order.
            Dim results() As Object = Me.Invoke("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName})
            ' The ID is returned as text. Nothing results in Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two values in the same order as the synchronous call.
        ''' </summary>
        Public Function BeginEBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any fault. Element 0 is the issuance ID string.
        ''' </summary>
        Public Function EndEBTIssuanceGetNewIssuanceID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceGetNewIssuanceIDAsync(ByVal FISetID As Integer, ByVal MachineName As String)
            Me.EBTIssuanceGetNewIssuanceIDAsync(FISetID, MachineName, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceGetNewIssuanceIDAsync(ByVal FISetID As Integer, ByVal MachineName As String, ByVal userState As Object)
            ' The delegate field is filled on first use only.
            If (Me.EBTIssuanceGetNewIssuanceIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceGetNewIssuanceIDOperationCompleted = AddressOf Me.OnEBTIssuanceGetNewIssuanceIDOperationCompleted
            End If
            ' InvokeAsync carries FISetID and MachineName, and reports back through the cached
            ' delegate.
            Me.InvokeAsync("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName}, Me.EBTIssuanceGetNewIssuanceIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceGetNewIssuanceIDOperationCompleted(ByVal arg As Object)
            ' Returns quietly when no handler is attached to EBTIssuanceGetNewIssuanceIDCompleted.
            If (Not (Me.EBTIssuanceGetNewIssuanceIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The issuance ID stays inside Results and is passed to
                ' EBTIssuanceGetNewIssuanceIDCompletedEventArgs.
                RaiseEvent EBTIssuanceGetNewIssuanceIDCompleted(Me, New EBTIssuanceGetNewIssuanceIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only FISetID and returns a String, in contrast to EBTIssuanceGetNewIssuanceID,
        ''' which also sends MachineName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceFindSentIs"& _ 
            "suanceID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceFindSentIssuanceID(ByVal FISetID As Integer) As String
            ' A one-element argument array holding the boxed FISetID.
            Dim results() As Object = Me.Invoke("EBTIssuanceFindSentIssuanceID", New Object() {FISetID})
            ' The result from element 0 comes back as a String. Nothing is passed through as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same single FISetID without blocking.
        ''' </summary>
        Public Function BeginEBTIssuanceFindSentIssuanceID(ByVal FISetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceFindSentIssuanceID", New Object() {FISetID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the request and returns element 0, or rethrows its failure.
        ''' </summary>
        Public Function EndEBTIssuanceFindSentIssuanceID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceFindSentIssuanceIDAsync(ByVal FISetID As Integer)
            Me.EBTIssuanceFindSentIssuanceIDAsync(FISetID, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceFindSentIssuanceIDAsync(ByVal FISetID As Integer, ByVal userState As Object)
            ' Binds the completion handler on the first asynchronous call.
            If (Me.EBTIssuanceFindSentIssuanceIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceFindSentIssuanceIDOperationCompleted = AddressOf Me.OnEBTIssuanceFindSentIssuanceIDOperationCompleted
            End If
            ' Returns immediately. The string result arrives through the Completed event.
            Me.InvokeAsync("EBTIssuanceFindSentIssuanceID", New Object() {FISetID}, Me.EBTIssuanceFindSentIssuanceIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceFindSentIssuanceIDOperationCompleted(ByVal arg As Object)
            ' Skips building args when there is no subscriber.
            If (Not (Me.EBTIssuanceFindSentIssuanceIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded to
                ' EBTIssuanceFindSentIssuanceIDCompletedEventArgs.
                RaiseEvent EBTIssuanceFindSentIssuanceIDCompleted(Me, New EBTIssuanceFindSentIssuanceIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both arguments are strings holding XML. They are serialized as ordinary string elements,
        ''' so their markup is escaped as text inside the SOAP body rather than embedded as XML
        ''' nodes.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceUpdateEBTI"& _ 
            "ssuanceCrossRef", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' There is no return value. Success is signalled only by the absence of an exception.
            Me.Invoke("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML})
        End Sub
        
        ''' <summary>
        ''' Sends FIIssuanceListXML then ebtIssXML, in the same order as the synchronous call.
        ''' </summary>
        Public Function BeginEBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result array is discarded. EndInvoke still rethrows any failure from the request.
        ''' </summary>
        Public Sub EndEBTIssuanceUpdateEBTIssuanceCrossRef(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceUpdateEBTIssuanceCrossRefAsync(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            Me.EBTIssuanceUpdateEBTIssuanceCrossRefAsync(FIIssuanceListXML, ebtIssXML, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceUpdateEBTIssuanceCrossRefAsync(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal userState As Object)
            ' Lazily binds the completion delegate.
            If (Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted Is Nothing) Then
                Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted = AddressOf Me.OnEBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted
            End If
            ' Both XML strings are captured now and sent in the background.
            Me.InvokeAsync("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML}, Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome, including any error, goes unreported.
            If (Not (Me.EBTIssuanceUpdateEBTIssuanceCrossRefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs is enough because the operation returns nothing. Errors
                ' appear only in its Error property.
                RaiseEvent EBTIssuanceUpdateEBTIssuanceCrossRefCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ErrorCode comes first, followed by the same two XML strings used by
        ''' EBTIssuanceUpdateEBTIssuanceCrossRef.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceLogAsEBTPen"& _ 
            "ding", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' Three values in parameter order. Nothing is returned, so only a thrown exception
            ' signals failure.
            Me.Invoke("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML})
        End Sub
        
        ''' <summary>
        ''' Same three values in the same order, plus callback and asyncState.
        ''' </summary>
        Public Function BeginEBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the request and rethrows any failure. There is no result to return.
        ''' </summary>
        Public Sub EndEBTIssuanceLogAsEBTPending(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards all three strings with a Nothing user state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceLogAsEBTPendingAsync(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            Me.EBTIssuanceLogAsEBTPendingAsync(ErrorCode, FIIssuanceListXML, ebtIssXML, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceLogAsEBTPendingAsync(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal userState As Object)
            ' The completion delegate is created only if the field is still Nothing.
            If (Me.EBTIssuanceLogAsEBTPendingOperationCompleted Is Nothing) Then
                Me.EBTIssuanceLogAsEBTPendingOperationCompleted = AddressOf Me.OnEBTIssuanceLogAsEBTPendingOperationCompleted
            End If
            ' InvokeAsync returns at once and passes userState through to the completion args.
            Me.InvokeAsync("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML}, Me.EBTIssuanceLogAsEBTPendingOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
