' Client-side calls to a remote SOAP service for food items, formulas, purchase sizes, EBT
' categories and subcategories, error-message lookup, default food prescriptions and food
' packages. Most operations are exposed in three ways over the same wire call. There is a blocking
' method, a Begin/End pair for the IAsyncResult pattern, and an Async method whose result comes
' back through a XxxCompleted event. Every request and reply here is a String, an Integer or a
' Boolean, so structured data travels as XML text and is not parsed on this side. The Async forms
' share one lazily created completion delegate per operation, stored in an instance field. That
' delegate routes the finished call into a private handler, which wraps the framework's
' InvokeCompletedEventArgs in an operation-specific event args object and raises the event.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes a DeletefoodItem call. DeletefoodItemCompletedEvent is
        ''' the hidden backing field Visual Basic creates for the DeletefoodItemCompleted event.
        ''' Testing it skips building event args when nobody has subscribed, so a completion with no
        ''' handler, even a failed one, ends here without any notice.
        ''' </summary>
        Private Sub OnDeletefoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletefoodItemCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because it passes through a
                ' SendOrPostCallback, and the framework supplies an InvokeCompletedEventArgs, so
                ' the cast holds. Results is the decoded response array, Error carries any
                ' exception from the call, and Cancelled is set when CancelAsync was called with
                ' the same userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletefoodItemCompleted(Me, New DeletefoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction, the request and response namespaces, literal use and
        ''' wrapped style. Under these, foodItemXml travels as a child element of a wrapper element
        ''' named after the operation. Invoke, BeginInvoke and InvokeAsync find this method by the
        ''' name string, so the Begin and Async forms below also pick up these attributes and the
        ''' compression extension. Renaming this method without changing those strings breaks all
        ''' three forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SavefoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SavefoodItem(ByVal foodItemXml As String) As String
            ' Invoke blocks the calling thread until the reply arrives. A server fault surfaces as
            ' a SoapException and a transport failure as a WebException, and neither is caught
            ' here. The XML text is sent as an ordinary string, so any markup in it is escaped on
            ' the wire rather than embedded.
            Dim results() As Object = Me.Invoke("SavefoodItem", New Object() {foodItemXml})
            ' The operation has no out or ByRef parameters, so the return value is the only entry
            ' and sits at index 0. A reply with no return element decodes to Nothing, and CType
            ' passes Nothing through as a null String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns as soon as the request is started. The callback, if one is given, runs on a
        ''' worker thread when the reply is in, and asyncState comes back as
        ''' IAsyncResult.AsyncState. Each Begin call needs a matching EndSavefoodItem to collect the
        ''' result or the error.
        ''' </summary>
        Public Function BeginSavefoodItem(ByVal foodItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavefoodItem", New Object() {foodItemXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the call finishes and rethrows any failure from it. The
        ''' IAsyncResult must be the one this instance returned from BeginSavefoodItem.
        ''' </summary>
        Public Function EndSavefoodItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Calls started this way cannot be told apart in the
        ''' completed event, and CancelAsync cannot target them one by one.
        ''' </summary>
        Public Overloads Sub SavefoodItemAsync(ByVal foodItemXml As String)
            Me.SavefoodItemAsync(foodItemXml, Nothing)
        End Sub
        
        Public Overloads Sub SavefoodItemAsync(ByVal foodItemXml As String, ByVal userState As Object)
            ' The delegate is built on the first call and then reused by every later SavefoodItem
            ' call on this instance, so concurrent calls share one handler. The userState is what
            ' tells their completions apart.
            If (Me.SavefoodItemOperationCompleted Is Nothing) Then
                Me.SavefoodItemOperationCompleted = AddressOf Me.OnSavefoodItemOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. On a UI thread, for
            ' example, the completion handler and the SavefoodItemCompleted event run back on that
            ' UI thread.
            Me.InvokeAsync("SavefoodItem", New Object() {foodItemXml}, Me.SavefoodItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the delete handler. It fires once per finished SavefoodItemAsync call,
        ''' whether the call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSavefoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavefoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is forwarded. The returned string sits at index 0, and
                ' the event args object is left to read it from there.
                RaiseEvent SavefoodItemCompleted(Me, New SavefoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' foodItemId is written as an XML integer element inside the wrapper. The reply is a
        ''' single string, so whatever shape the item data has arrives as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodItem(ByVal foodItemId As Integer) As String
            ' The Integer is boxed into a one-element array whose order matches the parameter
            ' list. For example, an id of 42 sends {42}, and the reply string comes back at
            ' results(0).
            Dim results() As Object = Me.Invoke("GetFoodItem", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The callback may be Nothing. In that case the caller must wait on AsyncWaitHandle or
        ''' poll IsCompleted before calling EndGetFoodItem, or simply let EndGetFoodItem block.
        ''' </summary>
        Public Function BeginGetFoodItem(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodItem", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemAsync(ByVal foodItemId As Integer)
            Me.GetFoodItemAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' Caches the handler for GetFoodItem separately from the one for SavefoodItem. Each
            ' operation has its own delegate field, so completions never cross between operations.
            If (Me.GetFoodItemOperationCompleted Is Nothing) Then
                Me.GetFoodItemOperationCompleted = AddressOf Me.OnGetFoodItemOperationCompleted
            End If
            Me.InvokeAsync("GetFoodItem", New Object() {foodItemId}, Me.GetFoodItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodItemCompleted with the reply string carried inside the Results array, or
        ''' with the error in place of a result.
        ''' </summary>
        Private Sub OnGetFoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemCompleted(Me, New GetFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same kind of foodItemId as GetFoodItem but calls a separate remote operation
        ''' with its own SOAPAction. The two are distinct server calls that share nothing on this
        ''' side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemFormula", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodItemFormula(ByVal foodItemId As Integer) As String
            ' The name string must match the method name exactly, since Invoke resolves the
            ' attributes by that name.
            Dim results() As Object = Me.Invoke("GetFoodItemFormula", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemFormula(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodItemFormula", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault raised while the request was in flight is rethrown here, not in
        ''' BeginGetFoodItemFormula.
        ''' </summary>
        Public Function EndGetFoodItemFormula(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemFormulaAsync(ByVal foodItemId As Integer)
            Me.GetFoodItemFormulaAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemFormulaAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' The first call to this overload stores the delegate, and later calls find the field
            ' set and skip this step.
            If (Me.GetFoodItemFormulaOperationCompleted Is Nothing) Then
                Me.GetFoodItemFormulaOperationCompleted = AddressOf Me.OnGetFoodItemFormulaOperationCompleted
            End If
            Me.InvokeAsync("GetFoodItemFormula", New Object() {foodItemId}, Me.GetFoodItemFormulaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemFormulaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodItemFormulaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemFormulaCompleted(Me, New GetFoodItemFormulaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless operation: the wrapper element in the request has no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllItemPurchaseSizes", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAllItemPurchaseSizes() As String
            ' In Visual Basic the array bound is the upper index, so New Object(-1) {} builds an
            ' array of length 0. That matches the operation's empty parameter list.
            Dim results() As Object = Me.Invoke("GetAllItemPurchaseSizes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllItemPurchaseSizes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array, so the Begin form needs only the callback and
            ' the state.
            Return Me.BeginInvoke("GetAllItemPurchaseSizes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllItemPurchaseSizes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no argument and Nothing as userState, every call from this overload carries the
        ''' same state in the completed event.
        ''' </summary>
        Public Overloads Sub GetAllItemPurchaseSizesAsync()
            Me.GetAllItemPurchaseSizesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllItemPurchaseSizesAsync(ByVal userState As Object)
            If (Me.GetAllItemPurchaseSizesOperationCompleted Is Nothing) Then
                Me.GetAllItemPurchaseSizesOperationCompleted = AddressOf Me.OnGetAllItemPurchaseSizesOperationCompleted
            End If
            ' Each call adds one pending operation, so several GetAllItemPurchaseSizesAsync calls
            ' can be in flight at once on one instance.
            Me.InvokeAsync("GetAllItemPurchaseSizes", New Object(-1) {}, Me.GetAllItemPurchaseSizesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllItemPurchaseSizesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllItemPurchaseSizesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllItemPurchaseSizesCompleted(Me, New GetAllItemPurchaseSizesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LoadOnlyUnused travels as an XML boolean element. The flag itself is only passed through
        ''' to the server, and nothing here reads it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEbtCatSubcats", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As String
            ' The Boolean is boxed, so True sends {True}, written as the text true inside the
            ' request.
            Dim results() As Object = Me.Invoke("GetEbtCatSubcats", New Object() {LoadOnlyUnused})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEbtCatSubcats", New Object() {LoadOnlyUnused}, callback, asyncState)
        End Function
        
        Public Function EndGetEbtCatSubcats(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the flag unchanged and leaves userState as Nothing.
        ''' </summary>
        Public Overloads Sub GetEbtCatSubcatsAsync(ByVal LoadOnlyUnused As Boolean)
            Me.GetEbtCatSubcatsAsync(LoadOnlyUnused, Nothing)
        End Sub
        
        Public Overloads Sub GetEbtCatSubcatsAsync(ByVal LoadOnlyUnused As Boolean, ByVal userState As Object)
            If (Me.GetEbtCatSubcatsOperationCompleted Is Nothing) Then
                Me.GetEbtCatSubcatsOperationCompleted = AddressOf Me.OnGetEbtCatSubcatsOperationCompleted
            End If
            ' The flag is captured in the argument array when the call starts, so later changes to
            ' the caller's variable do not affect a call already in flight.
            Me.InvokeAsync("GetEbtCatSubcats", New Object() {LoadOnlyUnused}, Me.GetEbtCatSubcatsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires once per finished GetEbtCatSubcatsAsync call. A subscriber that is added only
        ''' after the call finished receives nothing for that call.
        ''' </summary>
        Private Sub OnGetEbtCatSubcatsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtCatSubcatsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtCatSubcatsCompleted(Me, New GetEbtCatSubcatsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dsXML is sent as one string element. The reply is also a string, and its meaning is
        ''' defined by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveEBTCatsSubcats", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveEBTCatsSubcats(ByVal dsXML As String) As String
            ' One-element argument array holding the XML text.
            Dim results() As Object = Me.Invoke("SaveEBTCatsSubcats", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEBTCatsSubcats(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEBTCatsSubcats", New Object() {dsXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginSaveEBTCatsSubcats. An IAsyncResult from a different Begin call
        ''' would return that other operation's reply.
        ''' </summary>
        Public Function EndSaveEBTCatsSubcats(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEBTCatsSubcatsAsync(ByVal dsXML As String)
            Me.SaveEBTCatsSubcatsAsync(dsXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveEBTCatsSubcatsAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveEBTCatsSubcatsOperationCompleted Is Nothing) Then
                Me.SaveEBTCatsSubcatsOperationCompleted = AddressOf Me.OnSaveEBTCatsSubcatsOperationCompleted
            End If
            ' Completion is routed through the cached SaveEBTCatsSubcats delegate to the handler
            ' below, which raises SaveEBTCatsSubcatsCompleted.
            Me.InvokeAsync("SaveEBTCatsSubcats", New Object() {dsXML}, Me.SaveEBTCatsSubcatsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTCatsSubcatsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBTCatsSubcatsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTCatsSubcatsCompleted(Me, New SaveEBTCatsSubcatsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation in this part of the class that takes two parameters. Both are
        ''' strings, sent as sibling elements in the order of this parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetQualatiaErrorMessage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetQualatiaErrorMessage(ByVal TransactionType As String, ByVal ErrorCode As String) As String
            ' The array is positional. Index 0 fills the first parameter element and index 1 the
            ' second, so swapping the two values sends each one under the other's element name.
            Dim results() As Object = Me.Invoke("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Argument order here must match GetQualatiaErrorMessage: TransactionType first, then
        ''' ErrorCode.
        ''' </summary>
        Public Function BeginGetQualatiaErrorMessage(ByVal TransactionType As String, ByVal ErrorCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array is built the same way as in the blocking call. callback may be Nothing if
            ' the caller waits on the IAsyncResult.
            Return Me.BeginInvoke("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode}, callback, asyncState)
        End Function
        
        Public Function EndGetQualatiaErrorMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Keeps the same TransactionType-then-ErrorCode order and adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQualatiaErrorMessageAsync(ByVal TransactionType As String, ByVal ErrorCode As String)
            Me.GetQualatiaErrorMessageAsync(TransactionType, ErrorCode, Nothing)
        End Sub
        
        Public Overloads Sub GetQualatiaErrorMessageAsync(ByVal TransactionType As String, ByVal ErrorCode As String, ByVal userState As Object)
            If (Me.GetQualatiaErrorMessageOperationCompleted Is Nothing) Then
                Me.GetQualatiaErrorMessageOperationCompleted = AddressOf Me.OnGetQualatiaErrorMessageOperationCompleted
            End If
            ' The two-element array is built on each call, so concurrent lookups do not share
            ' their argument values.
            Me.InvokeAsync("GetQualatiaErrorMessage", New Object() {TransactionType, ErrorCode}, Me.GetQualatiaErrorMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetQualatiaErrorMessageCompleted only when at least one handler is attached. The
        ''' message string travels in Results.
        ''' </summary>
        Private Sub OnGetQualatiaErrorMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQualatiaErrorMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQualatiaErrorMessageCompleted(Me, New GetQualatiaErrorMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' stateWicId is sent as a string element, with no checks on this side for format or
        ''' emptiness.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPrescription", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodPrescription(ByVal stateWicId As String) As String
            ' One-element array holding the id string. The reply at index 0 is the prescription
            ' text returned by the server.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPrescription", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultFoodPrescription(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodPrescription", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultFoodPrescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same lookup as the overload below, with no userState to tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub GetDefaultFoodPrescriptionAsync(ByVal stateWicId As String)
            Me.GetDefaultFoodPrescriptionAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetDefaultFoodPrescriptionAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetDefaultFoodPrescriptionOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPrescriptionOperationCompleted = AddressOf Me.OnGetDefaultFoodPrescriptionOperationCompleted
            End If
            ' The id string is captured in the argument array when the call starts.
            Me.InvokeAsync("GetDefaultFoodPrescription", New Object() {stateWicId}, Me.GetDefaultFoodPrescriptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires after each GetDefaultFoodPrescriptionAsync call finishes, on the synchronization
        ''' context captured at its start.
        ''' </summary>
        Private Sub OnGetDefaultFoodPrescriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPrescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDefaultFoodPrescriptionCompleted(Me, New GetDefaultFoodPrescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer foodItemId like GetFoodItem, but calls its own remote operation and
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodItems(ByVal foodItemId As Integer) As String
            ' For example, foodItemId 7 sends {7}, and the reply string is read from results(0).
            Dim results() As Object = Me.Invoke("GetDefaultFoodItems", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultFoodItems(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodItems", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until BeginGetDefaultFoodItems's call is done, then returns the string or
        ''' rethrows the call's error.
        ''' </summary>
        Public Function EndGetDefaultFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDefaultFoodItemsAsync(ByVal foodItemId As Integer)
            Me.GetDefaultFoodItemsAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetDefaultFoodItemsAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' Stores this operation's own handler delegate once per instance.
            If (Me.GetDefaultFoodItemsOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodItemsOperationCompleted = AddressOf Me.OnGetDefaultFoodItemsOperationCompleted
            End If
            Me.InvokeAsync("GetDefaultFoodItems", New Object() {foodItemId}, Me.GetDefaultFoodItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion arguments in GetDefaultFoodItemsCompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnGetDefaultFoodItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDefaultFoodItemsCompleted(Me, New GetDefaultFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another parameterless operation whose reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFormulaItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFormulaItems() As String
            ' The length-0 array again stands for the empty parameter list.
            Dim results() As Object = Me.Invoke("GetFormulaItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFormulaItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFormulaItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFormulaItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' All calls through this overload share userState Nothing, so the completed event cannot
        ''' match a reply to a specific call.
        ''' </summary>
        Public Overloads Sub GetFormulaItemsAsync()
            Me.GetFormulaItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFormulaItemsAsync(ByVal userState As Object)
            If (Me.GetFormulaItemsOperationCompleted Is Nothing) Then
                Me.GetFormulaItemsOperationCompleted = AddressOf Me.OnGetFormulaItemsOperationCompleted
            End If
            ' Creates a new pending operation with no arguments and the cached completion
            ' delegate.
            Me.InvokeAsync("GetFormulaItems", New Object(-1) {}, Me.GetFormulaItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetFormulaItemsAsync call and skips the args object when there
        ''' are no subscribers.
        ''' </summary>
        Private Sub OnGetFormulaItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFormulaItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFormulaItemsCompleted(Me, New GetFormulaItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' foodPackage is sent as a single string element. The returned string is whatever the
        ''' server reports for the save.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPackage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodPackage(ByVal foodPackage As String) As String
            ' One-element array. The name string ties this call to this method's SOAP and
            ' compression attributes.
            Dim results() As Object = Me.Invoke("SaveFoodPackage", New Object() {foodPackage})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveFoodPackage(ByVal foodPackage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodPackage", New Object() {foodPackage}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any SOAP fault or transport error from the call started by
        ''' BeginSaveFoodPackage.
        ''' </summary>
        Public Function EndSaveFoodPackage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveFoodPackageAsync(ByVal foodPackage As String)
            Me.SaveFoodPackageAsync(foodPackage, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodPackageAsync(ByVal foodPackage As String, ByVal userState As Object)
            ' SaveFoodPackageOperationCompleted is assigned lazily on the first call, in the same
            ' way as the other operations' fields.
            If (Me.SaveFoodPackageOperationCompleted Is Nothing) Then
                Me.SaveFoodPackageOperationCompleted = AddressOf Me.OnSaveFoodPackageOperationCompleted
            End If
            ' Starts the call on the captured synchronization context. Its completion is routed
            ' through the cached SaveFoodPackage delegate.
            Me.InvokeAsync("SaveFoodPackage", New Object() {foodPackage}, Me.SaveFoodPackageOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
