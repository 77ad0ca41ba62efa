' Calls remote SOAP operations of an inventory web service by passing each operation name and its
' arguments to the SoapHttpClientProtocol base class. The operations cover loan items, inventory
' replacements, item lookups, and the manufacturer, brand and brand-type lists. Each operation
' comes in up to three forms: a blocking call through Invoke, a Begin/End pair over BeginInvoke
' and EndInvoke, and event-based Async overloads over InvokeAsync. Each Async operation creates
' its completion delegate once per instance and reuses it; when a call finishes, that delegate
' repackages the base class's InvokeCompletedEventArgs into a typed argument and raises the
' operation's Completed event. Apart from RetireInventoryItem, each blocking method here returns
' one string taken from the first slot of the result array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices
    
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SaveLoanBreastpumpLocationAsync(ByVal inventoryItem As String, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call and then
            ' stored, so every later SaveLoanBreastpumpLocationAsync call on this instance reuses
            ' the same delegate instead of building a new one.
            If (Me.SaveLoanBreastpumpLocationOperationCompleted Is Nothing) Then
                Me.SaveLoanBreastpumpLocationOperationCompleted = AddressOf Me.OnSaveLoanBreastpumpLocationOperationCompleted
            End If
            ' InvokeAsync starts the request and returns at once. When the reply or an error
            ' arrives, the base class calls the stored delegate with an InvokeCompletedEventArgs
            ' holding the results, the error, the cancellation flag and this userState. Giving
            ' each call its own userState lets CancelAsync(userState) target that one request.
            Me.InvokeAsync("SaveLoanBreastpumpLocation", New Object() {inventoryItem}, Me.SaveLoanBreastpumpLocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes a SaveLoanBreastpumpLocation request. The object it
        ''' receives comes from InvokeAsync as an InvokeCompletedEventArgs, which is why the CType
        ''' cast below holds.
        ''' </summary>
        Private Sub OnSaveLoanBreastpumpLocationOperationCompleted(ByVal arg As Object)
            ' VB stores an event's handlers in a hidden field named after the event with Event
            ' appended. Nothing means no handler is attached, and in that case the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.SaveLoanBreastpumpLocationCompletedEvent) Is Nothing) Then
                ' The cast gives access to Results, Error, Cancelled and UserState, and all four
                ' are copied into the typed event argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveLoanBreastpumpLocationCompleted(Me, New SaveLoanBreastpumpLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/RetireInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub RetireInventoryItem(ByVal inventoryItem As String)
            ' Invoke serializes the one-element array into a SOAP request, blocks until the reply
            ' arrives, and throws if the service answers with a fault. The result array is ignored
            ' because this operation returns nothing.
            Me.Invoke("RetireInventoryItem", New Object() {inventoryItem})
        End Sub
        
        '''<remarks/>
        Public Function BeginRetireInventoryItem(ByVal inventoryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking and returns its IAsyncResult. The callback runs
            ' when the request ends, and EndRetireInventoryItem must then be called with that same
            ' IAsyncResult to finish it.
            Return Me.BeginInvoke("RetireInventoryItem", New Object() {inventoryItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndRetireInventoryItem(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke waits if the request is still running and rethrows any failure from it, so
            ' a caller that never calls this method never learns that the call failed.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetireInventoryItemAsync(ByVal inventoryItem As String)
            ' A Nothing userState gives the completion handler no way to tell this call apart from
            ' other calls started through this overload.
            Me.RetireInventoryItemAsync(inventoryItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetireInventoryItemAsync(ByVal inventoryItem As String, ByVal userState As Object)
            ' Same one-time delegate setup as the other Async methods. The field belongs to the
            ' instance, so each proxy object creates its own delegate.
            If (Me.RetireInventoryItemOperationCompleted Is Nothing) Then
                Me.RetireInventoryItemOperationCompleted = AddressOf Me.OnRetireInventoryItemOperationCompleted
            End If
            ' The delegate field has to be assigned before this line, because InvokeAsync receives
            ' whatever value the field holds at this point.
            Me.InvokeAsync("RetireInventoryItem", New Object() {inventoryItem}, Me.RetireInventoryItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' RetireInventoryItem returns no value, so the event below uses the plain
        ''' AsyncCompletedEventArgs, which carries only the error, the cancellation flag and the
        ''' user state; invokeArgs.Results is not passed on.
        ''' </summary>
        Private Sub OnRetireInventoryItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetireInventoryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed request does not throw here. The error is placed on the event argument
                ' instead, so handlers must check Error and Cancelled before acting on the
                ' outcome.
                RaiseEvent RetireInventoryItemCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryReplacement", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveInventoryReplacement(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String) As String
            ' The seven values go into the array in the same order as this method's parameters,
            ' dateReceived first and notes last, because the base class pairs array entries with
            ' the operation's parameters by position. Reordering them would misalign values with
            ' their parameter names and types.
            Dim results() As Object = Me.Invoke("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes})
            ' results(0) holds the operation's return value. With Option Strict Off the CType
            ' conversion is not checked at compile time, and a Nothing reply comes back as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryReplacement(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must match the one built in SaveInventoryReplacement entry for entry,
            ' since both forms call the same remote operation.
            Return Me.BeginInvoke("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryReplacement(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns a result array with the same layout that Invoke returns, so the
            ' string again sits at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryReplacementAsync(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String)
            ' Forwards all seven values unchanged and adds a Nothing userState.
            Me.SaveInventoryReplacementAsync(dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryReplacementAsync(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String, ByVal userState As Object)
            ' The delegate is set up on the first call only; later calls skip this block and pass
            ' the stored delegate.
            If (Me.SaveInventoryReplacementOperationCompleted Is Nothing) Then
                Me.SaveInventoryReplacementOperationCompleted = AddressOf Me.OnSaveInventoryReplacementOperationCompleted
            End If
            ' The Date and Integer arguments are boxed into the Object array. The call then runs
            ' in the background, and its outcome arrives only through
            ' OnSaveInventoryReplacementOperationCompleted.
            Me.InvokeAsync("SaveInventoryReplacement", New Object() {dateReceived, productId, quantity, serialNbr, inventoryId, locationId, notes}, Me.SaveInventoryReplacementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the typed argument from the whole invokeArgs.Results array along with the error,
        ''' cancellation flag and user state, and then raises the event only if a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnSaveInventoryReplacementOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInventoryReplacementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryReplacementCompleted(Me, New SaveInventoryReplacementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DoesInventoryItemExists", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DoesInventoryItemExists(ByVal inventoryId As Integer, ByVal serialNo As String) As String
            ' inventoryId goes before serialNo to match the parameter order. The reply comes back
            ' as a string rather than a Boolean, so callers must interpret that text themselves.
            Dim results() As Object = Me.Invoke("DoesInventoryItemExists", New Object() {inventoryId, serialNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDoesInventoryItemExists(ByVal inventoryId As Integer, ByVal serialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking. The caller's callback and asyncState are passed
            ' straight through to BeginInvoke.
            Return Me.BeginInvoke("DoesInventoryItemExists", New Object() {inventoryId, serialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDoesInventoryItemExists(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the lookup, then reads the string reply from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DoesInventoryItemExistsAsync(ByVal inventoryId As Integer, ByVal serialNo As String)
            ' Shorthand overload that passes Nothing as the userState.
            Me.DoesInventoryItemExistsAsync(inventoryId, serialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DoesInventoryItemExistsAsync(ByVal inventoryId As Integer, ByVal serialNo As String, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the completion delegate for
            ' DoesInventoryItemExists.
            If (Me.DoesInventoryItemExistsOperationCompleted Is Nothing) Then
                Me.DoesInventoryItemExistsOperationCompleted = AddressOf Me.OnDoesInventoryItemExistsOperationCompleted
            End If
            ' The two-element array sent here matches the one in the blocking form, so both forms
            ' send the same request body.
            Me.InvokeAsync("DoesInventoryItemExists", New Object() {inventoryId, serialNo}, Me.DoesInventoryItemExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the finished lookup into a DoesInventoryItemExistsCompletedEventArgs. If no
        ''' handler is attached, the reply is discarded.
        ''' </summary>
        Private Sub OnDoesInventoryItemExistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesInventoryItemExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesInventoryItemExistsCompleted(Me, New DoesInventoryItemExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetManufacturers", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetManufacturers() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which is an empty array
            ' of length 0. GetManufacturers takes no arguments, yet Invoke still expects an
            ' argument array.
            Dim results() As Object = Me.Invoke("GetManufacturers", New Object(-1) {})
            ' The whole manufacturer list arrives as one string in results(0). Any structure
            ' inside it is set by the service, not parsed here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetManufacturers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call, because the operation has
            ' no parameters.
            Return Me.BeginInvoke("GetManufacturers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetManufacturers(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult that BeginGetManufacturers returned. Any failure from
            ' the request is rethrown here, before the string is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetManufacturersAsync()
            ' Forwards to the userState overload with Nothing.
            Me.GetManufacturersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetManufacturersAsync(ByVal userState As Object)
            ' Creates and keeps the GetManufacturers completion delegate on the first call only.
            If (Me.GetManufacturersOperationCompleted Is Nothing) Then
                Me.GetManufacturersOperationCompleted = AddressOf Me.OnGetManufacturersOperationCompleted
            End If
            ' Sends an empty argument list. Completion is reported through
            ' OnGetManufacturersOperationCompleted.
            Me.InvokeAsync("GetManufacturers", New Object(-1) {}, Me.GetManufacturersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into GetManufacturersCompletedEventArgs and
        ''' raises the event only when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetManufacturersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetManufacturersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetManufacturersCompleted(Me, New GetManufacturersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBrands", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrands() As String
            ' Same shape as GetManufacturers: an empty argument array is sent, and a single string
            ' comes back.
            Dim results() As Object = Me.Invoke("GetBrands", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBrands(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the brand request without blocking. The callback is optional and may be
            ' Nothing, in which case the caller must later call EndGetBrands to collect the
            ' result.
            Return Me.BeginInvoke("GetBrands", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBrands(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the brand request completes if it is still running, then returns the
            ' string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBrandsAsync()
            ' Passes Nothing as the userState.
            Me.GetBrandsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBrandsAsync(ByVal userState As Object)
            ' Once-per-instance creation of the GetBrands completion delegate.
            If (Me.GetBrandsOperationCompleted Is Nothing) Then
                Me.GetBrandsOperationCompleted = AddressOf Me.OnGetBrandsOperationCompleted
            End If
            ' The delegate must already be stored in the field when this runs, because InvokeAsync
            ' uses the field's current value.
            Me.InvokeAsync("GetBrands", New Object(-1) {}, Me.GetBrandsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBrandsCompleted with the results, error, cancellation flag and user state
        ''' copied from the base class's arguments. Nothing is raised when no handler is attached.
        ''' </summary>
        Private Sub OnGetBrandsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBrandsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBrandsCompleted(Me, New GetBrandsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetBrandTypes", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBrandTypes() As String
            ' Sends no arguments and returns the brand-type list as one string read from
            ' results(0).
            Dim results() As Object = Me.Invoke("GetBrandTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBrandTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the brand-type request in the background and returns the IAsyncResult that
            ' EndGetBrandTypes needs.
            Return Me.BeginInvoke("GetBrandTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBrandTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault from the request before reading the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBrandTypesAsync()
            ' Forwards to the overload that takes a userState, passing Nothing.
            Me.GetBrandTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBrandTypesAsync(ByVal userState As Object)
            ' The delegate field stays Nothing until the first asynchronous brand-type call
            ' assigns it.
            If (Me.GetBrandTypesOperationCompleted Is Nothing) Then
                Me.GetBrandTypesOperationCompleted = AddressOf Me.OnGetBrandTypesOperationCompleted
            End If
            ' Empty argument array, as in the blocking form.
            Me.InvokeAsync("GetBrandTypes", New Object(-1) {}, Me.GetBrandTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished brand-type call in GetBrandTypesCompletedEventArgs. With no handler
        ''' attached, the result and any error are dropped.
        ''' </summary>
        Private Sub OnGetBrandTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBrandTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBrandTypesCompleted(Me, New GetBrandTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveManufacturer(ByVal manufacturer As String) As String
            ' The manufacturer string is sent exactly as the caller supplies it, and the service's
            ' string reply is returned as is; this method neither builds nor checks its content.
            Dim results() As Object = Me.Invoke("SaveManufacturer", New Object() {manufacturer})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveManufacturer(ByVal manufacturer As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array holds the one manufacturer string, in the same position as in the
            ' blocking form.
            Return Me.BeginInvoke("SaveManufacturer", New Object() {manufacturer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply from index 0 after EndInvoke has rethrown any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveManufacturerAsync(ByVal manufacturer As String)
            ' Passes Nothing as the userState.
            Me.SaveManufacturerAsync(manufacturer, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveManufacturerAsync(ByVal manufacturer As String, ByVal userState As Object)
            ' Lazy, once-per-instance setup of the SaveManufacturer completion delegate.
            If (Me.SaveManufacturerOperationCompleted Is Nothing) Then
                Me.SaveManufacturerOperationCompleted = AddressOf Me.OnSaveManufacturerOperationCompleted
            End If
            ' Returns at once. The save result arrives only through SaveManufacturerCompleted, and
            ' only if a handler is attached at completion time.
            Me.InvokeAsync("SaveManufacturer", New Object() {manufacturer}, Me.SaveManufacturerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the finished save into SaveManufacturerCompletedEventArgs, keeping the whole
        ''' Results array.
        ''' </summary>
        Private Sub OnSaveManufacturerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveManufacturerCompleted(Me, New SaveManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveBrand", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBrand(ByVal manufacturerBrand As String) As String
            ' manufacturerBrand is sent as the single argument. Its content and the reply string
            ' are handled only by the service.
            Dim results() As Object = Me.Invoke("SaveBrand", New Object() {manufacturerBrand})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBrand(ByVal manufacturerBrand As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveBrand; EndSaveBrand must later be called with the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("SaveBrand", New Object() {manufacturerBrand}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBrand(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any error from the request, so the cast below runs only after a
            ' successful call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBrandAsync(ByVal manufacturerBrand As String)
            ' Forwards with a Nothing userState.
            Me.SaveBrandAsync(manufacturerBrand, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBrandAsync(ByVal manufacturerBrand As String, ByVal userState As Object)
            ' Creates the SaveBrand completion delegate once and reuses it on every later call.
            If (Me.SaveBrandOperationCompleted Is Nothing) Then
                Me.SaveBrandOperationCompleted = AddressOf Me.OnSaveBrandOperationCompleted
            End If
            ' Sends the one brand string in the background. The outcome is reported through
            ' OnSaveBrandOperationCompleted.
            Me.InvokeAsync("SaveBrand", New Object() {manufacturerBrand}, Me.SaveBrandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds SaveBrandCompletedEventArgs from the base class's results, error, cancellation
        ''' flag and user state whenever a handler is attached.
        ''' </summary>
        Private Sub OnSaveBrandOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBrandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBrandCompleted(Me, New SaveBrandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveBrandType", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveBrandType(ByVal manufacturerBrandType As String) As String
            ' Sends the brand-type string as the only argument and returns the service's string
            ' reply from results(0).
            Dim results() As Object = Me.Invoke("SaveBrandType", New Object() {manufacturerBrandType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBrandType(ByVal manufacturerBrandType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveBrandType in the background with the caller's callback and state.
            Return Me.BeginInvoke("SaveBrandType", New Object() {manufacturerBrandType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBrandType(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveBrandType. Any failure is rethrown
            ' before the reply is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBrandTypeAsync(ByVal manufacturerBrandType As String)
            ' Uses Nothing as the userState.
            Me.SaveBrandTypeAsync(manufacturerBrandType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBrandTypeAsync(ByVal manufacturerBrandType As String, ByVal userState As Object)
            ' Once-per-instance creation of the SaveBrandType completion delegate.
            If (Me.SaveBrandTypeOperationCompleted Is Nothing) Then
                Me.SaveBrandTypeOperationCompleted = AddressOf Me.OnSaveBrandTypeOperationCompleted
            End If
            ' The one-element argument array matches the one used in the blocking form.
            Me.InvokeAsync("SaveBrandType", New Object() {manufacturerBrandType}, Me.SaveBrandTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveBrandTypeCompleted only when a handler is attached. Otherwise the outcome,
        ''' error included, is discarded.
        ''' </summary>
        Private Sub OnSaveBrandTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBrandTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBrandTypeCompleted(Me, New SaveBrandTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteManufacturer", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteManufacturer(ByVal manufacturerId As Integer) As String
            ' The Integer id is boxed into the argument array. The reply is a string rather than a
            ' status code, so callers must read its meaning from the text.
            Dim results() As Object = Me.Invoke("DeleteManufacturer", New Object() {manufacturerId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteManufacturer(ByVal manufacturerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the delete in the background. The id is the only entry in the argument array.
            Return Me.BeginInvoke("DeleteManufacturer", New Object() {manufacturerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteManufacturer(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault from the delete, then returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteManufacturerAsync(ByVal manufacturerId As Integer)
            ' Passes Nothing as the userState.
            Me.DeleteManufacturerAsync(manufacturerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteManufacturerAsync(ByVal manufacturerId As Integer, ByVal userState As Object)
            ' The DeleteManufacturer completion delegate is created here only once per proxy
            ' instance.
            If (Me.DeleteManufacturerOperationCompleted Is Nothing) Then
                Me.DeleteManufacturerOperationCompleted = AddressOf Me.OnDeleteManufacturerOperationCompleted
            End If
            ' Starts the delete without blocking. Its result reaches callers only through
            ' DeleteManufacturerCompleted.
            Me.InvokeAsync("DeleteManufacturer", New Object() {manufacturerId}, Me.DeleteManufacturerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Copies the results, error, cancellation flag and user state into
        ''' DeleteManufacturerCompletedEventArgs before raising the event.
        ''' </summary>
        Private Sub OnDeleteManufacturerOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteManufacturerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteManufacturerCompleted(Me, New DeleteManufacturerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteBrand", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteBrand(ByVal manufacturerBrandId As Integer) As String
            ' Sends the brand id as the single argument and returns the service's reply string
            ' from index 0.
            Dim results() As Object = Me.Invoke("DeleteBrand", New Object() {manufacturerBrandId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteBrand(ByVal manufacturerBrandId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking delete; the IAsyncResult returned here is the one EndDeleteBrand
            ' expects.
            Return Me.BeginInvoke("DeleteBrand", New Object() {manufacturerBrandId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteBrand(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete finishes if needed, rethrows any failure, and returns the
            ' reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandAsync(ByVal manufacturerBrandId As Integer)
            ' Passes Nothing as the userState.
            Me.DeleteBrandAsync(manufacturerBrandId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBrandAsync(ByVal manufacturerBrandId As Integer, ByVal userState As Object)
            ' Lazy creation of the DeleteBrand completion delegate, shared by all later calls on
            ' this instance.
            If (Me.DeleteBrandOperationCompleted Is Nothing) Then
                Me.DeleteBrandOperationCompleted = AddressOf Me.OnDeleteBrandOperationCompleted
            End If
            ' The delegate stored in the field above receives the outcome when the request ends.
            Me.InvokeAsync("DeleteBrand", New Object() {manufacturerBrandId}, Me.DeleteBrandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished delete in DeleteBrandCompletedEventArgs and raises
        ''' DeleteBrandCompleted. If no handler is attached, nothing is raised and the result is
        ''' lost.
        ''' </summary>
        Private Sub OnDeleteBrandOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteBrandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteBrandCompleted(Me, New DeleteBrandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
