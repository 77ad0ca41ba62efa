' Client proxy calls to a remote SOAP service for national UPC files, food items, food
' distribution items and EBT food sets, built on the base SoapHttpClientProtocol. Most operations
' offer three calling styles: a blocking method that goes through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an Async overload pair that starts InvokeAsync and later raises a
' matching Completed event. The event path keeps one completion delegate per operation in a field
' that is filled on first use and then reused. Each End method must receive the IAsyncResult
' returned by its own Begin method.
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
        Public Function BeginGetEbtAuthorizedUpcHistoryDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' New Object(-1) {} is an empty array because the operation sends no parameters. The
            ' name string must match a method of this class that carries the SOAP method
            ' attribute, because the base class finds the message layout, action and extensions by
            ' that name. The call is started without blocking, and the IAsyncResult returned here
            ' is what EndGetEbtAuthorizedUpcHistoryDates expects.
            Return Me.BeginInvoke("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEbtAuthorizedUpcHistoryDates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke blocks if the response has not arrived yet. Any SOAP fault or transport
            ' error from the call is rethrown here, not when the call was begun.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value is always the first element of the results array. CType gives
            ' Nothing for a Nothing element and throws InvalidCastException if the deserialized
            ' object is not a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEbtAuthorizedUpcHistoryDatesAsync()
            ' Passing Nothing as userState still starts the call. Handlers then see Nothing as
            ' UserState, so they cannot tell this call apart from others started the same way.
            Me.GetEbtAuthorizedUpcHistoryDatesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEbtAuthorizedUpcHistoryDatesAsync(ByVal userState As Object)
            ' The completion delegate is built on the first asynchronous call and kept in the
            ' field, so later calls reuse it instead of creating a new delegate each time.
            If (Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted Is Nothing) Then
                Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted = AddressOf Me.OnGetEbtAuthorizedUpcHistoryDatesOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the response or an error arrives, the base
            ' class calls the cached delegate on the synchronization context captured here, such
            ' as a UI thread. A non-Nothing userState must not be shared with another pending
            ' call, because the base class keys pending calls by it and rejects a duplicate with
            ' an ArgumentException.
            Me.InvokeAsync("GetEbtAuthorizedUpcHistoryDates", New Object(-1) {}, Me.GetEbtAuthorizedUpcHistoryDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class and turns it into this
        ''' operation's typed event.
        ''' </summary>
        Private Sub OnGetEbtAuthorizedUpcHistoryDatesOperationCompleted(ByVal arg As Object)
            ' GetEbtAuthorizedUpcHistoryDatesCompletedEvent is the backing delegate of the VB
            ' event. When no handler is attached, the outcome, including any error, is dropped
            ' without notice.
            If (Not (Me.GetEbtAuthorizedUpcHistoryDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on unchanged. On this path a failed or
                ' cancelled call is reported here instead of being thrown, so handlers must check
                ' Error and Cancelled themselves.
                RaiseEvent GetEbtAuthorizedUpcHistoryDatesCompleted(Me, New GetEbtAuthorizedUpcHistoryDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveNationalUPCFile(ByVal dsXML As String, ByVal appendUPCs As Boolean) As String
            ' Blocks until the server answers. Invoke maps the array to message parts by position,
            ' so dsXML must come first and appendUPCs second. Because the array holds Object, a
            ' swap would still compile but send wrong data. dsXML travels as a plain string
            ' element, so any markup inside it is escaped rather than embedded.
            Dim results() As Object = Me.Invoke("SaveNationalUPCFile", New Object() {dsXML, appendUPCs})
            ' A SOAP fault from the server surfaces from Invoke as an exception before this cast
            ' is reached. The cast only converts the first result to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNationalUPCFile(ByVal dsXML As String, ByVal appendUPCs As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same arguments in the same order as the blocking call. The IAsyncResult
            ' returned here is the only handle EndSaveNationalUPCFile accepts for this save.
            Return Me.BeginInvoke("SaveNationalUPCFile", New Object() {dsXML, appendUPCs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for this save to finish and rethrows its fault, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNationalUPCFileAsync(ByVal dsXML As String, ByVal appendUPCs As Boolean)
            ' Forwards to the overload below with Nothing as state, so the Completed handler
            ' cannot tell which save finished when several overlap.
            Me.SaveNationalUPCFileAsync(dsXML, appendUPCs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNationalUPCFileAsync(ByVal dsXML As String, ByVal appendUPCs As Boolean, ByVal userState As Object)
            If (Me.SaveNationalUPCFileOperationCompleted Is Nothing) Then
                Me.SaveNationalUPCFileOperationCompleted = AddressOf Me.OnSaveNationalUPCFileOperationCompleted
            End If
            ' The arguments are packed in the same order as for Invoke. The outcome, including the
            ' returned string or an error, arrives only through SaveNationalUPCFileCompleted.
            Me.InvokeAsync("SaveNationalUPCFile", New Object() {dsXML, appendUPCs}, Me.SaveNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNationalUPCFileOperationCompleted(ByVal arg As Object)
            ' The event is raised only if SaveNationalUPCFileCompleted has a subscriber when the
            ' call completes. A handler attached after completion never sees that result.
            If (Not (Me.SaveNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNationalUPCFileCompleted(Me, New SaveNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/RestoreNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RestoreNationalUPCFile(ByVal restoreDate As Date) As String
            ' restoreDate is serialized as an XML dateTime. A Date whose Kind is Local carries the
            ' machine's UTC offset, so a server in another zone may read it as a different clock
            ' time.
            Dim results() As Object = Me.Invoke("RestoreNationalUPCFile", New Object() {restoreDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRestoreNationalUPCFile(ByVal restoreDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The date is the sole element, at index 0, because the operation has exactly one
            ' parameter.
            Return Me.BeginInvoke("RestoreNationalUPCFile", New Object() {restoreDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRestoreNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any server fault raised while restoring; otherwise it returns the first
            ' result as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RestoreNationalUPCFileAsync(ByVal restoreDate As Date)
            ' Starts the restore with Nothing as UserState.
            Me.RestoreNationalUPCFileAsync(restoreDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RestoreNationalUPCFileAsync(ByVal restoreDate As Date, ByVal userState As Object)
            If (Me.RestoreNationalUPCFileOperationCompleted Is Nothing) Then
                Me.RestoreNationalUPCFileOperationCompleted = AddressOf Me.OnRestoreNationalUPCFileOperationCompleted
            End If
            ' Event-based form of RestoreNationalUPCFile. Its result is read from
            ' RestoreNationalUPCFileCompleted, not returned.
            Me.InvokeAsync("RestoreNationalUPCFile", New Object() {restoreDate}, Me.RestoreNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestoreNationalUPCFileOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the restore still runs on the server but its outcome is
            ' not reported to the client.
            If (Not (Me.RestoreNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreNationalUPCFileCompleted(Me, New RestoreNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/LoadNationalUPCFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadNationalUPCFile() As String
            ' Takes no arguments, so Invoke receives an empty array. The attributes on this method
            ' are listed in a different order from its neighbours, but attribute order does not
            ' change how the call is made.
            Dim results() As Object = Me.Invoke("LoadNationalUPCFile", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadNationalUPCFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The result must be collected through EndLoadNationalUPCFile with
            ' this IAsyncResult.
            Return Me.BeginInvoke("LoadNationalUPCFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadNationalUPCFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the load finishes and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadNationalUPCFileAsync()
            ' Forwards with Nothing as state.
            Me.LoadNationalUPCFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadNationalUPCFileAsync(ByVal userState As Object)
            If (Me.LoadNationalUPCFileOperationCompleted Is Nothing) Then
                Me.LoadNationalUPCFileOperationCompleted = AddressOf Me.OnLoadNationalUPCFileOperationCompleted
            End If
            ' Shares LoadNationalUPCFileOperationCompleted with every later
            ' LoadNationalUPCFileAsync call on this instance.
            Me.InvokeAsync("LoadNationalUPCFile", New Object(-1) {}, Me.LoadNationalUPCFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadNationalUPCFileOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed, so the outcome is lost without notice.
            If (Not (Me.LoadNationalUPCFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadNationalUPCFileCompleted(Me, New LoadNationalUPCFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllFoodItems() As String
            ' Blocking call with no parameters. The whole result comes back as one string in the
            ' first element of results.
            Dim results() As Object = Me.Invoke("GetAllFoodItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without waiting. The caller must end it with
            ' EndGetAllFoodItems.
            Return Me.BeginInvoke("GetAllFoodItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the single string result, or rethrows the fault from the server.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsAsync()
            ' Forwards with Nothing as state.
            Me.GetAllFoodItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsAsync(ByVal userState As Object)
            If (Me.GetAllFoodItemsOperationCompleted Is Nothing) Then
                Me.GetAllFoodItemsOperationCompleted = AddressOf Me.OnGetAllFoodItemsOperationCompleted
            End If
            ' The result string reaches callers only through GetAllFoodItemsCompleted.
            Me.InvokeAsync("GetAllFoodItems", New Object(-1) {}, Me.GetAllFoodItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodItemsOperationCompleted(ByVal arg As Object)
            ' The typed event args are built only when a handler is attached.
            If (Not (Me.GetAllFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFoodItemsCompleted(Me, New GetAllFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllActiveFoodDistributionItem"& _ 
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllActiveFoodDistributionItems() As String
            ' The action string in the attribute above is split across two lines and joined with
            ' &. The split changes only the layout, but a typo in either half would change the
            ' action sent to the server.
            Dim results() As Object = Me.Invoke("GetAllActiveFoodDistributionItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllActiveFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The method name passed here must stay identical to the one used by Invoke, so the
            ' same message layout is used.
            Return Me.BeginInvoke("GetAllActiveFoodDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllActiveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the call started by
            ' BeginGetAllActiveFoodDistributionItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllActiveFoodDistributionItemsAsync()
            ' Forwards with Nothing as state.
            Me.GetAllActiveFoodDistributionItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllActiveFoodDistributionItemsAsync(ByVal userState As Object)
            If (Me.GetAllActiveFoodDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetAllActiveFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetAllActiveFoodDistributionItemsOperationCompleted
            End If
            ' Uses the cached completion delegate, which is created once per instance.
            Me.InvokeAsync("GetAllActiveFoodDistributionItems", New Object(-1) {}, Me.GetAllActiveFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllActiveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllActiveFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results in the operation's own event args so handlers can
                ' read a typed result.
                RaiseEvent GetAllActiveFoodDistributionItemsCompleted(Me, New GetAllActiveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodItemsPerCategory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllFoodItemsPerCategory(ByVal CategoryID As String) As String
            ' CategoryID is sent as a string element exactly as given. The client performs no
            ' conversion or check on it.
            Dim results() As Object = Me.Invoke("GetAllFoodItemsPerCategory", New Object() {CategoryID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodItemsPerCategory(ByVal CategoryID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CategoryID is the only element of the array, matching the single parameter of the
            ' operation.
            Return Me.BeginInvoke("GetAllFoodItemsPerCategory", New Object() {CategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodItemsPerCategory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion and returns the first result as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsPerCategoryAsync(ByVal CategoryID As String)
            ' Forwards with Nothing as state.
            Me.GetAllFoodItemsPerCategoryAsync(CategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodItemsPerCategoryAsync(ByVal CategoryID As String, ByVal userState As Object)
            If (Me.GetAllFoodItemsPerCategoryOperationCompleted Is Nothing) Then
                Me.GetAllFoodItemsPerCategoryOperationCompleted = AddressOf Me.OnGetAllFoodItemsPerCategoryOperationCompleted
            End If
            ' Each pending call with a non-Nothing userState needs its own state object.
            Me.InvokeAsync("GetAllFoodItemsPerCategory", New Object() {CategoryID}, Me.GetAllFoodItemsPerCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodItemsPerCategoryOperationCompleted(ByVal arg As Object)
            ' No subscriber means the per-category result is discarded.
            If (Not (Me.GetAllFoodItemsPerCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFoodItemsPerCategoryCompleted(Me, New GetAllFoodItemsPerCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllFoodDistributionItemsPerCa"& _ 
            "tegory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String) As String
            ' The action string in this attribute is also joined from two literals. The order of
            ' the two attributes has no effect.
            Dim results() As Object = Me.Invoke("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-parameter array as the blocking call, so both paths send identical
            ' messages.
            Return Me.BeginInvoke("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFoodDistributionItemsPerCategory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault from the server if the call failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodDistributionItemsPerCategoryAsync(ByVal CategoryID As String)
            ' Forwards with Nothing as state.
            Me.GetAllFoodDistributionItemsPerCategoryAsync(CategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFoodDistributionItemsPerCategoryAsync(ByVal CategoryID As String, ByVal userState As Object)
            If (Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted Is Nothing) Then
                Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted = AddressOf Me.OnGetAllFoodDistributionItemsPerCategoryOperationCompleted
            End If
            ' Completion arrives through GetAllFoodDistributionItemsPerCategoryCompleted on the
            ' captured context.
            Me.InvokeAsync("GetAllFoodDistributionItemsPerCategory", New Object() {CategoryID}, Me.GetAllFoodDistributionItemsPerCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFoodDistributionItemsPerCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllFoodDistributionItemsPerCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error travel in the event args, so a handler must check them
                ' before using the result.
                RaiseEvent GetAllFoodDistributionItemsPerCategoryCompleted(Me, New GetAllFoodDistributionItemsPerCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTFoodSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTFoodSets(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date) As String
            ' Parameters go in the order stateWicId, BaseFoodCategoryID, AsofDate. The two strings
            ' share a type, so swapping them compiles and runs but sends each value under the
            ' other's element name. AsofDate is serialized as an XML dateTime like restoreDate
            ' above.
            Dim results() As Object = Me.Invoke("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTFoodSets(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same positions as the blocking call, followed by the
            ' callback and the caller's state.
            Return Me.BeginInvoke("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTFoodSets(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the first result as String after the request completes, or rethrows its
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTFoodSetsAsync(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date)
            ' Forwards all three values with Nothing as state.
            Me.GetEBTFoodSetsAsync(stateWicId, BaseFoodCategoryID, AsofDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTFoodSetsAsync(ByVal stateWicId As String, ByVal BaseFoodCategoryID As String, ByVal AsofDate As Date, ByVal userState As Object)
            If (Me.GetEBTFoodSetsOperationCompleted Is Nothing) Then
                Me.GetEBTFoodSetsOperationCompleted = AddressOf Me.OnGetEBTFoodSetsOperationCompleted
            End If
            ' The array order matches the blocking call, so both paths send identical messages.
            Me.InvokeAsync("GetEBTFoodSets", New Object() {stateWicId, BaseFoodCategoryID, AsofDate}, Me.GetEBTFoodSetsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTFoodSetsOperationCompleted(ByVal arg As Object)
            ' Without a handler on GetEBTFoodSetsCompleted, the food-set result is dropped.
            If (Not (Me.GetEBTFoodSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTFoodSetsCompleted(Me, New GetEBTFoodSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeletefoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeletefoodItem(ByVal foodItemXml As String) As String
            ' The item to delete is described entirely by the string content of foodItemXml. The
            ' method name is looked up by this exact string, including its lowercase f.
            Dim results() As Object = Me.Invoke("DeletefoodItem", New Object() {foodItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletefoodItem(ByVal foodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here must go to EndDeletefoodItem.
            Return Me.BeginInvoke("DeletefoodItem", New Object() {foodItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletefoodItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the delete. Otherwise it returns the server's string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeletefoodItemAsync(ByVal foodItemXml As String)
            ' Forwards with Nothing as state.
            Me.DeletefoodItemAsync(foodItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletefoodItemAsync(ByVal foodItemXml As String, ByVal userState As Object)
            If (Me.DeletefoodItemOperationCompleted Is Nothing) Then
                Me.DeletefoodItemOperationCompleted = AddressOf Me.OnDeletefoodItemOperationCompleted
            End If
            ' The delete runs in the background. Its reply or error comes back through
            ' DeletefoodItemCompleted.
            Me.InvokeAsync("DeletefoodItem", New Object() {foodItemXml}, Me.DeletefoodItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletefoodItemOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.DeletefoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletefoodItemCompleted(Me, New DeletefoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SavefoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavefoodItem(ByVal foodItemXml As String) As String
            ' Sends the item as one string and blocks for the server's string reply. Like the
            ' delete, it is looked up by the exact name SavefoodItem.
            Dim results() As Object = Me.Invoke("SavefoodItem", New Object() {foodItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavefoodItem(ByVal foodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form that must be finished with EndSavefoodItem.
            Return Me.BeginInvoke("SavefoodItem", New Object() {foodItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavefoodItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while saving.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavefoodItemAsync(ByVal foodItemXml As String)
            ' Forwards with Nothing as state.
            Me.SavefoodItemAsync(foodItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavefoodItemAsync(ByVal foodItemXml As String, ByVal userState As Object)
            If (Me.SavefoodItemOperationCompleted Is Nothing) Then
                Me.SavefoodItemOperationCompleted = AddressOf Me.OnSavefoodItemOperationCompleted
            End If
            ' The first call creates SavefoodItemOperationCompleted, and later calls reuse it.
            Me.InvokeAsync("SavefoodItem", New Object() {foodItemXml}, Me.SavefoodItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavefoodItemOperationCompleted(ByVal arg As Object)
            ' With no subscriber to SavefoodItemCompleted, a failed save goes unreported.
            If (Not (Me.SavefoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavefoodItemCompleted(Me, New SavefoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
