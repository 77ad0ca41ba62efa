' Client-side SOAP calls for the food package, food category, distribution item and prescription
' operations of a remote web service, each offered in three calling styles over one wire call. The
' synchronous method passes an operation name and argument array to the inherited Invoke and casts
' the first returned element to String. The Begin/End pair wraps BeginInvoke and EndInvoke around
' the same name and arguments. The Async overloads create a completion delegate on first use, keep
' it in a per-operation field and start InvokeAsync. When an Async call finishes, a private
' handler raises the matching Completed event, but only if a subscriber is attached. For each
' operation, the name string links all variants to the attributed synchronous method, and the base
' class reads the SOAP action, namespaces and extension from that method.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an InvokeAsync call for SaveFoodPackageItem completes. The base class posts it
        ''' through the asynchronous operation it captured at start, so a caller that started on a
        ''' UI thread gets the event on that thread. If nobody is subscribed, the outcome, including
        ''' any error, is dropped without notice.
        ''' </summary>
        Private Sub OnSaveFoodPackageItemOperationCompleted(ByVal arg As Object)
            ' SaveFoodPackageItemCompletedEvent is the field Visual Basic generates behind the
            ' SaveFoodPackageItemCompleted event. It is Nothing while no handler is attached, and
            ' in that case no event args are built.
            If (Not (Me.SaveFoodPackageItemCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to this callback, so the cast
                ' holds. Its Results array has the same shape the synchronous path indexes at 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on unchanged, so a SOAP fault or transport
                ' failure reaches subscribers inside the args instead of being thrown.
                RaiseEvent SaveFoodPackageItemCompleted(Me, New SaveFoodPackageItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action, the two namespaces, literal use and wrapped style together fix the envelope.
        ''' The single argument is serialized as an element named foodPackage inside a wrapper
        ''' element named after the operation, so renaming the parameter changes what the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPackage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteFoodPackage(ByVal foodPackage As String) As String
            ' The base class looks up the method with this exact name to read its attributes, so
            ' the string must stay equal to the method name. The array must list arguments in
            ' parameter order. A server fault is thrown from here as a SoapException.
            Dim results() As Object = Me.Invoke("DeleteFoodPackage", New Object() {foodPackage})
            ' The reply carries one return value, at index 0. CType of a Nothing element yields
            ' Nothing, so a null result comes back as Nothing rather than as an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking and returns the handle to pass to
        ''' EndDeleteFoodPackage on this same proxy instance. The callback, if given, runs once the
        ''' response or a failure arrives.
        ''' </summary>
        Public Function BeginDeleteFoodPackage(ByVal foodPackage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPackage", New Object() {foodPackage}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call begun by BeginDeleteFoodPackage finishes and rethrows any fault
        ''' raised during it. It then reads index 0 just as the synchronous form does.
        ''' </summary>
        Public Function EndDeleteFoodPackage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as the user state. Several calls started this way cannot be told apart
        ''' in their completion args, and none can be singled out for CancelAsync.
        ''' </summary>
        Public Overloads Sub DeleteFoodPackageAsync(ByVal foodPackage As String)
            Me.DeleteFoodPackageAsync(foodPackage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once and reports through the DeleteFoodPackageCompleted event. userState
        ''' comes back in the event args and is the key CancelAsync takes to cancel this particular
        ''' call.
        ''' </summary>
        Public Overloads Sub DeleteFoodPackageAsync(ByVal foodPackage As String, ByVal userState As Object)
            ' The delegate is built on the first call only and stored in the field, so every later
            ' call on this proxy reuses the same SendOrPostCallback.
            If (Me.DeleteFoodPackageOperationCompleted Is Nothing) Then
                Me.DeleteFoodPackageOperationCompleted = AddressOf Me.OnDeleteFoodPackageOperationCompleted
            End If
            ' Attach a DeleteFoodPackageCompleted handler before this line. The handler shown
            ' below drops the result if no subscriber is present when the call completes.
            Me.InvokeAsync("DeleteFoodPackage", New Object() {foodPackage}, Me.DeleteFoodPackageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteFoodPackage. It follows the same steps as the
        ''' SaveFoodPackageItem handler and carries the String reply inside Results.
        ''' </summary>
        Private Sub OnDeleteFoodPackageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFoodPackageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply is handed on as it came from the server; nothing here parses or
                ' checks it.
                RaiseEvent DeleteFoodPackageCompleted(Me, New DeleteFoodPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same envelope rules as DeleteFoodPackage, but the one wrapped element is named
        ''' foodPackageItem. A SOAP action that differs from the server's makes every variant of
        ''' this call fail.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPackageItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteFoodPackageItem(ByVal foodPackageItem As String) As String
            ' Example: DeleteFoodPackageItem(x) builds the one-element array {x}, which is sent as
            ' the single child of the request wrapper. Adding a parameter means extending this
            ' array and all three other call sites in the same order.
            Dim results() As Object = Me.Invoke("DeleteFoodPackageItem", New Object() {foodPackageItem})
            ' Only index 0 is read, since the service declares a single String return.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginDeleteFoodPackageItem must send the same operation name and argument array as the
        ''' synchronous form, or the attributes of a different method would be used.
        ''' </summary>
        Public Function BeginDeleteFoodPackageItem(ByVal foodPackageItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPackageItem", New Object() {foodPackageItem}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndDeleteFoodPackageItem accepts only a handle from BeginDeleteFoodPackageItem on this
        ''' proxy. This is where errors from the background call are rethrown.
        ''' </summary>
        Public Function EndDeleteFoodPackageItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no user state, the completion args carry Nothing in UserState.
        ''' </summary>
        Public Overloads Sub DeleteFoodPackageItemAsync(ByVal foodPackageItem As String)
            Me.DeleteFoodPackageItemAsync(foodPackageItem, Nothing)
        End Sub
        
        ''' <summary>
        ''' DeleteFoodPackageItemAsync reports through DeleteFoodPackageItemCompleted, not through a
        ''' return value or an exception.
        ''' </summary>
        Public Overloads Sub DeleteFoodPackageItemAsync(ByVal foodPackageItem As String, ByVal userState As Object)
            ' The lazy check means the delegate is created once per proxy instance.
            If (Me.DeleteFoodPackageItemOperationCompleted Is Nothing) Then
                Me.DeleteFoodPackageItemOperationCompleted = AddressOf Me.OnDeleteFoodPackageItemOperationCompleted
            End If
            ' Failures are not thrown here; they arrive later in the Error property of the
            ' completion args.
            Me.InvokeAsync("DeleteFoodPackageItem", New Object() {foodPackageItem}, Me.DeleteFoodPackageItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the base class result for DeleteFoodPackageItemCompleted subscribers.
        ''' </summary>
        Private Sub OnDeleteFoodPackageItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFoodPackageItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied field by field into the typed
                ' args.
                RaiseEvent DeleteFoodPackageItemCompleted(Me, New DeleteFoodPackageItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetAllBaseFoodCategories takes no arguments, so its request wrapper element has no
        ''' children. The same name and namespace rules as the other operations apply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllBaseFoodCategories", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAllBaseFoodCategories() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of length 0.
            ' This is how an operation with no parameters is invoked.
            Dim results() As Object = Me.Invoke("GetAllBaseFoodCategories", New Object(-1) {})
            ' The whole reply is one String taken from index 0; any structure inside it is left
            ' for the caller to read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no call arguments, only the callback and state that are passed through to
        ''' BeginInvoke.
        ''' </summary>
        Public Function BeginGetAllBaseFoodCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllBaseFoodCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any error raised in the background call before the result is read.
        ''' </summary>
        Public Function EndGetAllBaseFoodCategories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as its user state.
        ''' </summary>
        Public Overloads Sub GetAllBaseFoodCategoriesAsync()
            Me.GetAllBaseFoodCategoriesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The completed category list arrives through GetAllBaseFoodCategoriesCompleted.
        ''' </summary>
        Public Overloads Sub GetAllBaseFoodCategoriesAsync(ByVal userState As Object)
            If (Me.GetAllBaseFoodCategoriesOperationCompleted Is Nothing) Then
                Me.GetAllBaseFoodCategoriesOperationCompleted = AddressOf Me.OnGetAllBaseFoodCategoriesOperationCompleted
            End If
            ' Passes the same empty argument array as the synchronous form.
            Me.InvokeAsync("GetAllBaseFoodCategories", New Object(-1) {}, Me.GetAllBaseFoodCategoriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllBaseFoodCategoriesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetAllBaseFoodCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllBaseFoodCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllBaseFoodCategoriesCompleted(Me, New GetAllBaseFoodCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also a parameterless operation returning one String; only the operation name and action
        ''' differ from GetAllBaseFoodCategories.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllMilkSubstitutionTypes", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAllMilkSubstitutionTypes() As String
            ' Because nothing is sent, every call returns whatever the server holds at that
            ' moment; no input narrows the result.
            Dim results() As Object = Me.Invoke("GetAllMilkSubstitutionTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginGetAllMilkSubstitutionTypes must be paired with EndGetAllMilkSubstitutionTypes on
        ''' the same proxy instance.
        ''' </summary>
        Public Function BeginGetAllMilkSubstitutionTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMilkSubstitutionTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndGetAllMilkSubstitutionTypes blocks if the call has not finished yet.
        ''' </summary>
        Public Function EndGetAllMilkSubstitutionTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllMilkSubstitutionTypesAsync()
            Me.GetAllMilkSubstitutionTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state is echoed back in the event args, which lets a caller match overlapping
        ''' calls to their results.
        ''' </summary>
        Public Overloads Sub GetAllMilkSubstitutionTypesAsync(ByVal userState As Object)
            If (Me.GetAllMilkSubstitutionTypesOperationCompleted Is Nothing) Then
                Me.GetAllMilkSubstitutionTypesOperationCompleted = AddressOf Me.OnGetAllMilkSubstitutionTypesOperationCompleted
            End If
            Me.InvokeAsync("GetAllMilkSubstitutionTypes", New Object(-1) {}, Me.GetAllMilkSubstitutionTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When no subscriber is attached, the reply is discarded.
        ''' </summary>
        Private Sub OnGetAllMilkSubstitutionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllMilkSubstitutionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllMilkSubstitutionTypesCompleted(Me, New GetAllMilkSubstitutionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another parameterless String operation, routed under the name
        ''' GetDefaultFoodPrescriptions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodPrescriptions() As String
            ' The name string must match the method name exactly, because the base class uses it
            ' to find this method's attributes.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPrescriptions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of the same call; the callback runs once a response or failure
        ''' arrives.
        ''' </summary>
        Public Function BeginGetDefaultFoodPrescriptions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodPrescriptions", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndGetDefaultFoodPrescriptions completes the call and rethrows any SOAP fault raised
        ''' during it.
        ''' </summary>
        Public Function EndGetDefaultFoodPrescriptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDefaultFoodPrescriptionsAsync()
            Me.GetDefaultFoodPrescriptionsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate stored in GetDefaultFoodPrescriptionsOperationCompleted is created only the
        ''' first time this runs.
        ''' </summary>
        Public Overloads Sub GetDefaultFoodPrescriptionsAsync(ByVal userState As Object)
            If (Me.GetDefaultFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPrescriptionsOperationCompleted = AddressOf Me.OnGetDefaultFoodPrescriptionsOperationCompleted
            End If
            Me.InvokeAsync("GetDefaultFoodPrescriptions", New Object(-1) {}, Me.GetDefaultFoodPrescriptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished call to GetDefaultFoodPrescriptionsCompleted subscribers.
        ''' </summary>
        Private Sub OnGetDefaultFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDefaultFoodPrescriptionsCompleted(Me, New GetDefaultFoodPrescriptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless call whose single String reply is the entire result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodPackageInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodPackageInfo() As String
            ' An empty argument array matches the empty parameter list declared above.
            Dim results() As Object = Me.Invoke("GetFoodPackageInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginGetFoodPackageInfo starts the request; EndGetFoodPackageInfo must be called to
        ''' collect the reply or its error.
        ''' </summary>
        Public Function BeginGetFoodPackageInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodPackageInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads index 0 of the reply only after EndInvoke has confirmed success.
        ''' </summary>
        Public Function EndGetFoodPackageInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodPackageInfoAsync()
            Me.GetFoodPackageInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports completion through the GetFoodPackageInfoCompleted event.
        ''' </summary>
        Public Overloads Sub GetFoodPackageInfoAsync(ByVal userState As Object)
            If (Me.GetFoodPackageInfoOperationCompleted Is Nothing) Then
                Me.GetFoodPackageInfoOperationCompleted = AddressOf Me.OnGetFoodPackageInfoOperationCompleted
            End If
            Me.InvokeAsync("GetFoodPackageInfo", New Object(-1) {}, Me.GetFoodPackageInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the result when nobody listens to GetFoodPackageInfoCompleted.
        ''' </summary>
        Private Sub OnGetFoodPackageInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodPackageInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodPackageInfoCompleted(Me, New GetFoodPackageInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless; the reply is passed back as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodCategoryListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodCategoryListItems() As String
            ' Follows the same routing rule: the operation name equals the method name.
            Dim results() As Object = Me.Invoke("GetFoodCategoryListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodCategoryListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodCategoryListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndGetFoodCategoryListItems rethrows errors from the background call, then casts index
        ''' 0.
        ''' </summary>
        Public Function EndGetFoodCategoryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodCategoryListItemsAsync()
            Me.GetFoodCategoryListItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the cached delegate so that every call on this proxy shares one SendOrPostCallback.
        ''' </summary>
        Public Overloads Sub GetFoodCategoryListItemsAsync(ByVal userState As Object)
            If (Me.GetFoodCategoryListItemsOperationCompleted Is Nothing) Then
                Me.GetFoodCategoryListItemsOperationCompleted = AddressOf Me.OnGetFoodCategoryListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetFoodCategoryListItems", New Object(-1) {}, Me.GetFoodCategoryListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the outcome for GetFoodCategoryListItemsCompleted subscribers.
        ''' </summary>
        Private Sub OnGetFoodCategoryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodCategoryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodCategoryListItemsCompleted(Me, New GetFoodCategoryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The unfiltered counterpart of GetFoodDistributionItemsForFoodItem; it sends no argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodDistributionItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodDistributionItems() As String
            ' Zero-length argument array, so the request carries no filter.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Errors from the background call are rethrown here, before the cast.
        ''' </summary>
        Public Function EndGetFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodDistributionItemsAsync()
            Me.GetFoodDistributionItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through GetFoodDistributionItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetFoodDistributionItemsAsync(ByVal userState As Object)
            If (Me.GetFoodDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsOperationCompleted
            End If
            Me.InvokeAsync("GetFoodDistributionItems", New Object(-1) {}, Me.GetFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When no subscriber is present, the response is not delivered anywhere.
        ''' </summary>
        Private Sub OnGetFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodDistributionItemsCompleted(Me, New GetFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is split into two literals joined with &amp;. The compiler folds them
        ''' into one constant, so the split does not change the action that is sent. The argument is
        ''' serialized under the element name FoodItemID, capitalized exactly as the parameter is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodDistributionItemsForFoodI" & _ 
            "tem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String) As String
            ' Sends the one ID string; passing Nothing leaves that element without content in the
            ' request, and the server decides what that returns.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The same single-element argument array must be used here as in the synchronous form.
        ''' </summary>
        Public Function BeginGetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndGetFoodDistributionItemsForFoodItem blocks until done and rethrows any fault raised
        ''' during the call.
        ''' </summary>
        Public Function EndGetFoodDistributionItemsForFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodDistributionItemsForFoodItemAsync(ByVal FoodItemID As String)
            Me.GetFoodDistributionItemsForFoodItemAsync(FoodItemID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a caller that requests several food items at once tell the completions
        ''' apart; each call still needs its own FoodItemID.
        ''' </summary>
        Public Overloads Sub GetFoodDistributionItemsForFoodItemAsync(ByVal FoodItemID As String, ByVal userState As Object)
            If (Me.GetFoodDistributionItemsForFoodItemOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsForFoodItemOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsForFoodItemOperationCompleted
            End If
            ' The ID travels in the argument array; the completion args carry only the result and
            ' userState, not the ID that was sent.
            Me.InvokeAsync("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID}, Me.GetFoodDistributionItemsForFoodItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the filtered reply to GetFoodDistributionItemsForFoodItemCompleted subscribers.
        ''' </summary>
        Private Sub OnGetFoodDistributionItemsForFoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodDistributionItemsForFoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodDistributionItemsForFoodItemCompleted(Me, New GetFoodDistributionItemsForFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation with one String reply, handled like the other Get calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPackages", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodPackages() As String
            ' Must stay in step with the name and action declared above.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPackages", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultFoodPackages(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodPackages", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndGetDefaultFoodPackages rethrows errors from the background call, then reads index 0.
        ''' </summary>
        Public Function EndGetDefaultFoodPackages(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDefaultFoodPackagesAsync()
            Me.GetDefaultFoodPackagesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports completion through the GetDefaultFoodPackagesCompleted event.
        ''' </summary>
        Public Overloads Sub GetDefaultFoodPackagesAsync(ByVal userState As Object)
            If (Me.GetDefaultFoodPackagesOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPackagesOperationCompleted = AddressOf Me.OnGetDefaultFoodPackagesOperationCompleted
            End If
            Me.InvokeAsync("GetDefaultFoodPackages", New Object(-1) {}, Me.GetDefaultFoodPackagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDefaultFoodPackagesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetDefaultFoodPackagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDefaultFoodPackagesCompleted(Me, New GetDefaultFoodPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteFoodPrescriptions declares no return value, so the synchronous and End forms are
        ''' Subs. Finishing without an exception is the only sign of success.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteFoodPrescriptions(ByVal stateWicId As String)
            ' Invoke's returned array is ignored, since no result is declared; a fault still
            ' throws here.
            Me.Invoke("DeleteFoodPrescriptions", New Object() {stateWicId})
        End Sub
        
        Public Function BeginDeleteFoodPrescriptions(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPrescriptions", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called after BeginDeleteFoodPrescriptions, because it is where a failed
        ''' delete becomes visible as an exception.
        ''' </summary>
        Public Sub EndDeleteFoodPrescriptions(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteFoodPrescriptionsAsync(ByVal stateWicId As String)
            Me.DeleteFoodPrescriptionsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Failures reach the caller only through the Error property of
        ''' DeleteFoodPrescriptionsCompleted.
        ''' </summary>
        Public Overloads Sub DeleteFoodPrescriptionsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.DeleteFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.DeleteFoodPrescriptionsOperationCompleted = AddressOf Me.OnDeleteFoodPrescriptionsOperationCompleted
            End If
            Me.InvokeAsync("DeleteFoodPrescriptions", New Object() {stateWicId}, Me.DeleteFoodPrescriptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no result to carry, no typed args class is needed for this operation.
        ''' </summary>
        Private Sub OnDeleteFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs has no Results, so invokeArgs.Results is left
                ' out and subscribers see only Error, Cancelled and UserState.
                RaiseEvent DeleteFoodPrescriptionsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
