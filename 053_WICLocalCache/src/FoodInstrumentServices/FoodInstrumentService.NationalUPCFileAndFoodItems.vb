' Client-side SOAP proxy members of FoodInstrumentService that forward calls to the remote web
' service. The operations cover EBT-authorized UPC history dates, saving, restoring and loading
' the national UPC file, food item and distribution item lookups, EBT food sets, and food item
' deletion. Each operation is exposed three ways, and all of them end in the base
' SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based Async call through InvokeAsync. The Async path shares per-instance
' state: a delegate field created on first use, which the base class calls on completion and which
' raises the matching Completed event with the results, error, cancellation flag and caller state.
' In every path the arguments travel as an Object array in the web method's parameter order, and
' the reply comes back as an Object array whose first element is cast to the declared return type.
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
        
        '''<remarks/>
        Public Overloads Sub UpdateMultipleUpcAsync(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal userState As Object)
            ' The completion delegate field is filled only on the first Async call for this proxy
            ' instance and kept afterwards, so later UpdateMultipleUpc calls reuse the same
            ' handler instead of building a new delegate.
            If (Me.UpdateMultipleUpcOperationCompleted Is Nothing) Then
                Me.UpdateMultipleUpcOperationCompleted = AddressOf Me.OnUpdateMultipleUpcOperationCompleted
            End If
            ' The 28 values go out positionally and must stay in the web method's parameter order.
            ' Twenty-two of them are strings, so swapping two, such as startDate and endDate,
            ' still compiles but sends wrong data. The dates travel as caller-formatted strings,
            ' and the six Boolean update flags always send a value, False when Nothing is passed.
            Me.InvokeAsync("UpdateMultipleUpc", New Object() {upcNumbers, unitOfMeasureCd, upcPackageSizeUnits, quantity, allowable, startDate, endDate, pluInd, distributionItemId, foodCategoryCd, foodSubCategoryCd, benefitUnit, itemPrice, priceType, cardAcceptorIdentificationCode, purchaseIndicator, upcPluDataLength, rebateItem, shortProductDescription, productStatus, prescriptionRequired, manualAuthorizationFlag, updateAllowable, updateBroadband, updateManualAuth, updatePLU, updatePrescriptionRequired, updateRebateItems}, Me.UpdateMultipleUpcOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the UpdateMultipleUpc request finishes, whether it
        ''' succeeded, failed or was cancelled; arg carries that outcome as
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnUpdateMultipleUpcOperationCompleted(ByVal arg As Object)
            ' UpdateMultipleUpcCompletedEvent is the backing field VB generates for the event.
            ' When nobody has subscribed, this test skips all work and the outcome, including any
            ' error, is discarded unseen.
            If (Not (Me.UpdateMultipleUpcCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because InvokeAsync captured the caller's synchronization context, this event is
                ' raised there, for example on a form's UI thread, rather than on the thread that
                ' read the response.
                RaiseEvent UpdateMultipleUpcCompleted(Me, New UpdateMultipleUpcCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEbtAuthorizedUpcHistoryD"& _ 
            "ates", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEbtAuthorizedUpcHistoryDates() As System.Data.DataSet
            ' New Object(-1) {} is an array with upper bound -1, meaning zero elements, which
            ' matches a web method with no parameters. Invoke blocks until the reply is read and
            ' throws if the server returns a SOAP fault or the request fails.
            Dim results() As Object = Me.Invoke("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {})
            ' Unlike the other operations here, the reply is deserialized into a DataSet, so
            ' callers receive tables directly; results(0) holds the web method's return value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEbtAuthorizedUpcHistoryDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must equal the name of the synchronous method above, because the base
            ' class looks up that method's SOAP action, namespaces and extension attribute by
            ' name. That is why the Begin, End and Async members carry no attributes of their own.
            Return Me.BeginInvoke("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEbtAuthorizedUpcHistoryDates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke must receive the IAsyncResult returned by the matching Begin call. It
            ' waits if the request is still running and throws any fault here rather than in
            ' BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEbtAuthorizedUpcHistoryDatesAsync()
            ' Passes Nothing as the state, so handlers cannot tell overlapping calls of this
            ' operation apart by UserState.
            Me.GetEbtAuthorizedUpcHistoryDatesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEbtAuthorizedUpcHistoryDatesAsync(ByVal userState As Object)
            ' The AddressOf runs on first use, and the stored delegate then serves every later
            ' call on this instance.
            If (Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted Is Nothing) Then
                Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted = AddressOf Me.OnGetEbtAuthorizedUpcHistoryDatesOperationCompleted
            End If
            ' Returns immediately; the outcome arrives later through the stored delegate, with
            ' userState handed back unchanged in the event arguments.
            Me.InvokeAsync("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {}, Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEbtAuthorizedUpcHistoryDatesOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned DataSet is never unpacked from the completion
            ' arguments.
            If (Not (Me.GetEbtAuthorizedUpcHistoryDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtAuthorizedUpcHistoryDatesCompleted(Me, New GetEbtAuthorizedUpcHistoryDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNationalUPCFile(ByVal dsXML As String, ByVal appendUPCs As Boolean) As String
            ' dsXML is a single string argument, so any XML markup inside it is escaped as element
            ' text rather than embedded as XML nodes. appendUPCs is a Boolean and is always sent,
            ' False when Nothing is passed.
            Dim results() As Object = Me.Invoke("SaveNationalUPCFile", New Object() {dsXML, appendUPCs})
            ' The server's string reply is returned unparsed; only SOAP faults raise exceptions
            ' here, so any status or error text inside the string is for the caller to check.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNationalUPCFile(ByVal dsXML As String, ByVal appendUPCs As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two arguments in the same order as SaveNationalUPCFile; callback may
            ' be Nothing when the caller waits on or polls the returned IAsyncResult instead.
            Return Me.BeginInvoke("SaveNationalUPCFile", New Object() {dsXML, appendUPCs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' With Option Strict Off, this cast is not checked at compile time; a Nothing reply
            ' comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNationalUPCFileAsync(ByVal dsXML As String, ByVal appendUPCs As Boolean)
            ' Supplies Nothing as userState and otherwise behaves exactly like the three-argument
            ' overload.
            Me.SaveNationalUPCFileAsync(dsXML, appendUPCs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNationalUPCFileAsync(ByVal dsXML As String, ByVal appendUPCs As Boolean, ByVal userState As Object)
            If (Me.SaveNationalUPCFileOperationCompleted Is Nothing) Then
                Me.SaveNationalUPCFileOperationCompleted = AddressOf Me.OnSaveNationalUPCFileOperationCompleted
            End If
            ' dsXML and appendUPCs are placed in the array now, so reassigning the caller's
            ' variables afterwards does not change the request in flight.
            Me.InvokeAsync("SaveNationalUPCFile", New Object() {dsXML, appendUPCs}, Me.SaveNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNationalUPCFileOperationCompleted(ByVal arg As Object)
            ' Because arguments are built only when someone listens, a failed save with no
            ' subscriber leaves no trace in this class.
            If (Not (Me.SaveNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNationalUPCFileCompleted(Me, New SaveNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/RestoreNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function RestoreNationalUPCFile(ByVal restoreDate As Date) As String
            ' restoreDate is a Date value, so it is always sent; passing Nothing gives
            ' Date.MinValue rather than omitting the element.
            Dim results() As Object = Me.Invoke("RestoreNationalUPCFile", New Object() {restoreDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRestoreNationalUPCFile(ByVal restoreDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the request and returns at once; the IAsyncResult it gives back
            ' is the handle EndRestoreNationalUPCFile needs.
            Return Me.BeginInvoke("RestoreNationalUPCFile", New Object() {restoreDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRestoreNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the restore surfaces at this point, even though the Begin call
            ' returned normally.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RestoreNationalUPCFileAsync(ByVal restoreDate As Date)
            ' Forwards with a Nothing state, so every restore started through this overload
            ' reports the same UserState.
            Me.RestoreNationalUPCFileAsync(restoreDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RestoreNationalUPCFileAsync(ByVal restoreDate As Date, ByVal userState As Object)
            ' Binds OnRestoreNationalUPCFileOperationCompleted once; subsequent restore calls on
            ' this instance share it.
            If (Me.RestoreNationalUPCFileOperationCompleted Is Nothing) Then
                Me.RestoreNationalUPCFileOperationCompleted = AddressOf Me.OnRestoreNationalUPCFileOperationCompleted
            End If
            ' restoreDate is boxed into the Object array, keeping the value it had at call time.
            Me.InvokeAsync("RestoreNationalUPCFile", New Object() {restoreDate}, Me.RestoreNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestoreNationalUPCFileOperationCompleted(ByVal arg As Object)
            ' This handler runs for each finished restore call, but raises the event only if a
            ' listener is attached at that moment; handlers added after completion miss it.
            If (Not (Me.RestoreNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreNationalUPCFileCompleted(Me, New RestoreNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/LoadNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadNationalUPCFile() As String
            ' No arguments are sent, and the string in results(0) is handed back exactly as the
            ' server returned it.
            Dim results() As Object = Me.Invoke("LoadNationalUPCFile", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadNationalUPCFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes only the callback and state, since the web method itself has no parameters.
            Return Me.BeginInvoke("LoadNationalUPCFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Throws here if the load failed, even though BeginLoadNationalUPCFile itself returned
            ' normally.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadNationalUPCFileAsync()
            Me.LoadNationalUPCFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadNationalUPCFileAsync(ByVal userState As Object)
            If (Me.LoadNationalUPCFileOperationCompleted Is Nothing) Then
                Me.LoadNationalUPCFileOperationCompleted = AddressOf Me.OnLoadNationalUPCFileOperationCompleted
            End If
            ' The parameter array is empty, matching the synchronous call; only the delegate and
            ' userState differ between Async calls.
            Me.InvokeAsync("LoadNationalUPCFile", New Object(-1) {}, Me.LoadNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadNationalUPCFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completion gets a new args object holding the base class's Results array,
                ' error, cancellation flag and state.
                RaiseEvent LoadNationalUPCFileCompleted(Me, New LoadNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllFoodItems() As String
            ' The reply is declared as String, not DataSet, so callers must parse any structured
            ' content themselves.
            Dim results() As Object = Me.Invoke("GetAllFoodItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same method name and empty argument array as the synchronous call; callback
            ' and asyncState pass straight to BeginInvoke.
            Return Me.BeginInvoke("GetAllFoodItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be paired with the IAsyncResult from BeginGetAllFoodItems; a result from
            ' another Begin call does not belong to this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsAsync()
            Me.GetAllFoodItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsAsync(ByVal userState As Object)
            ' Lazy binding of the GetAllFoodItems completion delegate; it is set once and then
            ' reused.
            If (Me.GetAllFoodItemsOperationCompleted Is Nothing) Then
                Me.GetAllFoodItemsOperationCompleted = AddressOf Me.OnGetAllFoodItemsOperationCompleted
            End If
            ' The empty array and the stored delegate are handed to the base class, which later
            ' calls OnGetAllFoodItemsOperationCompleted with the outcome.
            Me.InvokeAsync("GetAllFoodItems", New Object(-1) {}, Me.GetAllFoodItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodItemsOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the string reply and any error from GetAllFoodItems are
            ' dropped.
            If (Not (Me.GetAllFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFoodItemsCompleted(Me, New GetAllFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllActiveFoodDistributio"& _ 
            "nItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllActiveFoodDistributionItems() As String
            ' Sent with no filter argument; nothing in this proxy restricts which items the server
            ' includes in the string it returns.
            Dim results() As Object = Me.Invoke("GetAllActiveFoodDistributionItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllActiveFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke looks up the attributes of GetAllActiveFoodDistributionItems by this
            ' name, so the string must stay in step with that method.
            Return Me.BeginInvoke("GetAllActiveFoodDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllActiveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
            ' results(0) is the whole reply; there are no out parameters, so the array holds
            ' nothing else of use.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllActiveFoodDistributionItemsAsync()
            Me.GetAllActiveFoodDistributionItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllActiveFoodDistributionItemsAsync(ByVal userState As Object)
            If (Me.GetAllActiveFoodDistributionItemsOperationCompleted Is Nothing) Then
                ' The delegate is created only when the field is still Nothing, so it is allocated
                ' once per proxy instance.
                Me.GetAllActiveFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetAllActiveFoodDistributionItemsOperationCompleted
            End If
            Me.InvokeAsync("GetAllActiveFoodDistributionItems", New Object(-1) {}, Me.GetAllActiveFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllActiveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            ' Checking the backing field first avoids building event arguments when no handler is
            ' attached.
            If (Not (Me.GetAllActiveFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllActiveFoodDistributionItemsCompleted(Me, New GetAllActiveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodItemsPerCategory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllFoodItemsPerCategory(ByVal CategoryID As String) As String
            ' CategoryID is passed on as given, with no validation or trimming; whatever string
            ' the caller supplies, including Nothing, goes to the serializer.
            Dim results() As Object = Me.Invoke("GetAllFoodItemsPerCategory", New Object() {CategoryID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodItemsPerCategory(ByVal CategoryID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CategoryID comes before callback and asyncState, matching the synchronous argument
            ' array.
            Return Me.BeginInvoke("GetAllFoodItemsPerCategory", New Object() {CategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodItemsPerCategory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsPerCategoryAsync(ByVal CategoryID As String)
            ' Forwards CategoryID with a Nothing state to the two-argument overload.
            Me.GetAllFoodItemsPerCategoryAsync(CategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsPerCategoryAsync(ByVal CategoryID As String, ByVal userState As Object)
            If (Me.GetAllFoodItemsPerCategoryOperationCompleted Is Nothing) Then
                Me.GetAllFoodItemsPerCategoryOperationCompleted = AddressOf Me.OnGetAllFoodItemsPerCategoryOperationCompleted
            End If
            ' CategoryID is wrapped in a one-element array, the same shape the synchronous call
            ' sends.
            Me.InvokeAsync("GetAllFoodItemsPerCategory", New Object() {CategoryID}, Me.GetAllFoodItemsPerCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodItemsPerCategoryOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, the event fires only if
            ' GetAllFoodItemsPerCategoryCompleted has at least one subscriber.
            If (Not (Me.GetAllFoodItemsPerCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFoodItemsPerCategoryCompleted(Me, New GetAllFoodItemsPerCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodDistributionItemsP"& _ 
            "erCategory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String) As String
            ' Has the same shape as GetAllFoodItemsPerCategory, one CategoryID string in and one
            ' string out, but it names a different web method, so swapping the two calls still
            ' compiles and queries the other operation.
            Dim results() As Object = Me.Invoke("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string here selects GetAllFoodDistributionItemsPerCategory's attributes; a
            ' typo would fail at run time, not at compile time.
            Return Me.BeginInvoke("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodDistributionItemsPerCategory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodDistributionItemsPerCategoryAsync(ByVal CategoryID As String)
            ' Nothing becomes the state, so concurrent category requests through this overload
            ' share the same UserState.
            Me.GetAllFoodDistributionItemsPerCategoryAsync(CategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodDistributionItemsPerCategoryAsync(ByVal CategoryID As String, ByVal userState As Object)
            If (Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted Is Nothing) Then
                Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted = AddressOf Me.OnGetAllFoodDistributionItemsPerCategoryOperationCompleted
            End If
            ' The category argument and stored delegate travel together into InvokeAsync; the base
            ' class keeps userState until completion.
            Me.InvokeAsync("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID}, Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodDistributionItemsPerCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllFoodDistributionItemsPerCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFoodDistributionItemsPerCategoryCompleted(Me, New GetAllFoodDistributionItemsPerCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTFoodSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTFoodSets(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date) As String
            ' The three arguments go in the order stateWicId, BaseFoodCategoryID, AsofDate. The
            ' two IDs are both strings, so exchanging them compiles but queries the wrong data;
            ' AsofDate is a Date value and is always sent.
            Dim results() As Object = Me.Invoke("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTFoodSets(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as the synchronous GetEBTFoodSets, with callback and asyncState
            ' following unchanged.
            Return Me.BeginInvoke("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTFoodSets(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the food set request; a successful reply is cast from
            ' results(0) to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTFoodSetsAsync(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date)
            ' Adds a Nothing state and otherwise calls the four-argument overload unchanged.
            Me.GetEBTFoodSetsAsync(stateWicId, BaseFoodCategoryID, AsofDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTFoodSetsAsync(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date, ByVal userState As Object)
            If (Me.GetEBTFoodSetsOperationCompleted Is Nothing) Then
                Me.GetEBTFoodSetsOperationCompleted = AddressOf Me.OnGetEBTFoodSetsOperationCompleted
            End If
            ' All three values are packed into the array at call time, so later changes to the
            ' caller's variables do not reach this request.
            Me.InvokeAsync("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate}, Me.GetEBTFoodSetsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTFoodSetsOperationCompleted(ByVal arg As Object)
            ' The outcome of GetEBTFoodSets is reported only to handlers subscribed when the
            ' request completes.
            If (Not (Me.GetEBTFoodSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTFoodSetsCompleted(Me, New GetEBTFoodSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeletefoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeletefoodItem(ByVal foodItemXml As String) As String
            ' foodItemXml is a single string carrying the item as text; the proxy neither builds
            ' nor checks it, and the server's string reply comes back unchanged.
            Dim results() As Object = Me.Invoke("DeletefoodItem", New Object() {foodItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletefoodItem(ByVal foodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting; the outcome, including any fault, is collected by
            ' EndDeletefoodItem.
            Return Me.BeginInvoke("DeletefoodItem", New Object() {foodItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletefoodItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete finishes if it has not already, then casts the reply to
            ' String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeletefoodItemAsync(ByVal foodItemXml As String)
            ' Supplies Nothing as userState for callers that do not need to identify this delete
            ' in the completion event.
            Me.DeletefoodItemAsync(foodItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletefoodItemAsync(ByVal foodItemXml As String, ByVal userState As Object)
            ' The delete completion delegate is created on the first Async delete and reused on
            ' later ones.
            If (Me.DeletefoodItemOperationCompleted Is Nothing) Then
                Me.DeletefoodItemOperationCompleted = AddressOf Me.OnDeletefoodItemOperationCompleted
            End If
            ' foodItemXml is the only argument; userState is held by the base class and returned
            ' with the result when the delete completes.
            Me.InvokeAsync("DeletefoodItem", New Object() {foodItemXml}, Me.DeletefoodItemOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
