' Exposes the remote service's food-package, food-category, milk-substitution,
' default-prescription and food-distribution operations as client methods that take and return
' plain strings. Each operation comes in three calling styles built on SoapHttpClientProtocol: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based ...Async call through InvokeAsync. The ...Async call ends in a private
' On...OperationCompleted handler, which raises the matching public ...Completed event. The
' operation name string passed to Invoke, BeginInvoke and InvokeAsync selects the SOAP metadata of
' the attributed synchronous method by name, so it must stay equal to that method's name. Across
' calls these methods keep a lazily created completion delegate for each operation and read each
' event's subscriber list.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous SaveFoodPackage call finishes. InvokeAsync hands its callback
        ''' a SendOrPostCallback argument typed as Object, so arg is cast back to the
        ''' InvokeCompletedEventArgs that the base class supplies.
        ''' </summary>
        Private Sub OnSaveFoodPackageOperationCompleted(ByVal arg As Object)
            ' SaveFoodPackageCompletedEvent is the hidden backing field that VB generates for the
            ' SaveFoodPackageCompleted event. Testing it first skips building an event-args object
            ' when nobody has subscribed.
            If (Not (Me.SaveFoodPackageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed straight through. A failed or
                ' cancelled call therefore still raises the event, and subscribers must check
                ' Error and Cancelled before they use any result.
                RaiseEvent SaveFoodPackageCompleted(Me, New SaveFoodPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction URI and the request and response namespaces must match what the service
        ''' expects for this operation. With Literal use and Wrapped style, the single argument is
        ''' sent as a child element named foodPackageItem inside a SaveFoodPackageItem wrapper, so
        ''' renaming the VB parameter changes the XML on the wire.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodPackageItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFoodPackageItem(ByVal foodPackageItem As String) As String
            ' Invoke blocks until the reply arrives, and a server fault is thrown as a
            ' SoapException rather than returned. The literal "SaveFoodPackageItem" looks up this
            ' method's SOAP metadata by name, so it must change whenever the function is renamed.
            Dim results() As Object = Me.Invoke("SaveFoodPackageItem", New Object() {foodPackageItem})
            ' results holds the return value at index 0, followed by any ByRef values. With no
            ' ByRef parameters it has exactly one element, and a nil reply comes back as Nothing
            ' after the cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' In the Begin/End pattern the request starts without blocking. When callback is not
        ''' Nothing it runs on completion, with asyncState available as IAsyncResult.AsyncState, and
        ''' the returned IAsyncResult must later be handed to EndSaveFoodPackageItem to obtain the
        ''' value.
        ''' </summary>
        Public Function BeginSaveFoodPackageItem(ByVal foodPackageItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodPackageItem", New Object() {foodPackageItem}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure at this point
        ''' rather than inside BeginSaveFoodPackageItem. A callback that calls this method should
        ''' therefore wrap it in its own error handling.
        ''' </summary>
        Public Function EndSaveFoodPackageItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This convenience overload is for callers that do not need to tell concurrent calls apart
        ''' in the Completed handler; it forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveFoodPackageItemAsync(ByVal foodPackageItem As String)
            Me.SaveFoodPackageItemAsync(foodPackageItem, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodPackageItemAsync(ByVal foodPackageItem As String, ByVal userState As Object)
            ' The completion delegate is created on the first call and cached in this field. The
            ' Is Nothing check means later calls reuse that one delegate instead of allocating a
            ' new AddressOf delegate each time.
            If (Me.SaveFoodPackageItemOperationCompleted Is Nothing) Then
                Me.SaveFoodPackageItemOperationCompleted = AddressOf Me.OnSaveFoodPackageItemOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class posts the completion
            ' callback through the synchronization context that was current here, so in a Windows
            ' Forms or WPF app the Completed event fires on the calling UI thread. userState comes
            ' back unchanged in the event args and is the key that CancelAsync uses to cancel this
            ' call.
            Me.InvokeAsync("SaveFoodPackageItem", New Object() {foodPackageItem}, Me.SaveFoodPackageItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A handler must already be attached when the reply arrives; subscribing after the call
        ''' has finished does not replay the SaveFoodPackageItemCompleted event.
        ''' </summary>
        Private Sub OnSaveFoodPackageItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodPackageItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodPackageItemCompleted(Me, New SaveFoodPackageItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped literal binding as SaveFoodPackageItem. The one argument travels
        ''' as an element named foodPackage inside a DeleteFoodPackage wrapper, and the reply's
        ''' single string is returned without any check of its content.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPackage", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteFoodPackage(ByVal foodPackage As String) As String
            ' Invoke maps array entries to parameters by position. For foodPackage = "x" the array
            ' is {"x"}, and that one element fills the only parameter of the DeleteFoodPackage
            ' metadata.
            Dim results() As Object = Me.Invoke("DeleteFoodPackage", New Object() {foodPackage})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' If BeginDeleteFoodPackage is called and EndDeleteFoodPackage never is, any server error
        ''' goes unseen, because such errors only surface through EndInvoke.
        ''' </summary>
        Public Function BeginDeleteFoodPackage(ByVal foodPackage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPackage", New Object() {foodPackage}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A server fault surfaces here as an exception, not when BeginDeleteFoodPackage is called.
        ''' </summary>
        Public Function EndDeleteFoodPackage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteFoodPackageAsync(ByVal foodPackage As String)
            Me.DeleteFoodPackageAsync(foodPackage, Nothing)
        End Sub
        
        Public Overloads Sub DeleteFoodPackageAsync(ByVal foodPackage As String, ByVal userState As Object)
            If (Me.DeleteFoodPackageOperationCompleted Is Nothing) Then
                Me.DeleteFoodPackageOperationCompleted = AddressOf Me.OnDeleteFoodPackageOperationCompleted
            End If
            ' Several DeleteFoodPackageAsync calls can be in flight at once. Each one raises its
            ' own DeleteFoodPackageCompleted event, and the userState given here is what lets a
            ' handler match each event to the call that started it.
            Me.InvokeAsync("DeleteFoodPackage", New Object() {foodPackage}, Me.DeleteFoodPackageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFoodPackageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFoodPackageCompletedEvent) Is Nothing) Then
                ' The cast succeeds because InvokeAsync always passes an InvokeCompletedEventArgs
                ' to the callback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteFoodPackageCompleted(Me, New DeleteFoodPackageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two attributes appear in the opposite order from SaveFoodPackageItem. Attribute
        ''' order in source has no effect on how the method binds, so both forms behave the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DeleteFoodPackageItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteFoodPackageItem(ByVal foodPackageItem As String) As String
            ' A missing or nil return element gives Nothing, which callers of
            ' DeleteFoodPackageItem receive as the result rather than as an error.
            Dim results() As Object = Me.Invoke("DeleteFoodPackageItem", New Object() {foodPackageItem})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteFoodPackageItem(ByVal foodPackageItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodPackageItem", New Object() {foodPackageItem}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This returns only once the BeginDeleteFoodPackageItem call behind asyncResult has
        ''' finished, blocking the caller until then.
        ''' </summary>
        Public Function EndDeleteFoodPackageItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteFoodPackageItemAsync(ByVal foodPackageItem As String)
            Me.DeleteFoodPackageItemAsync(foodPackageItem, Nothing)
        End Sub
        
        Public Overloads Sub DeleteFoodPackageItemAsync(ByVal foodPackageItem As String, ByVal userState As Object)
            If (Me.DeleteFoodPackageItemOperationCompleted Is Nothing) Then
                Me.DeleteFoodPackageItemOperationCompleted = AddressOf Me.OnDeleteFoodPackageItemOperationCompleted
            End If
            ' The flow mirrors DeleteFoodPackageAsync, but completion goes through its own
            ' delegate field and event. Handlers attached to DeleteFoodPackageCompleted therefore
            ' never see item deletions.
            Me.InvokeAsync("DeleteFoodPackageItem", New Object() {foodPackageItem}, Me.DeleteFoodPackageItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFoodPackageItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFoodPackageItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteFoodPackageItemCompleted(Me, New DeleteFoodPackageItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllBaseFoodCategories", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllBaseFoodCategories() As String
            ' New Object(-1) {} is an empty array, since an upper bound of -1 means zero elements.
            ' It matches an operation with no parameters, so the request body is just an empty
            ' GetAllBaseFoodCategories wrapper element.
            Dim results() As Object = Me.Invoke("GetAllBaseFoodCategories", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no operation arguments, the Begin method takes only the callback and the state, but
        ''' BeginInvoke still needs the empty parameter array.
        ''' </summary>
        Public Function BeginGetAllBaseFoodCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllBaseFoodCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllBaseFoodCategories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This parameterless overload forwards Nothing as userState to the overload that does the
        ''' work.
        ''' </summary>
        Public Overloads Sub GetAllBaseFoodCategoriesAsync()
            Me.GetAllBaseFoodCategoriesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllBaseFoodCategoriesAsync(ByVal userState As Object)
            If (Me.GetAllBaseFoodCategoriesOperationCompleted Is Nothing) Then
                Me.GetAllBaseFoodCategoriesOperationCompleted = AddressOf Me.OnGetAllBaseFoodCategoriesOperationCompleted
            End If
            ' No argument state is kept on the client between calls; each
            ' GetAllBaseFoodCategoriesAsync call sends a fresh empty request.
            Me.InvokeAsync("GetAllBaseFoodCategories", New Object(-1) {}, Me.GetAllBaseFoodCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllBaseFoodCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllBaseFoodCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Every ...CompletedEventArgs constructor in this file receives the same four
                ' values in the same order. Only the type, and hence the handler signature of each
                ' event, differs between operations.
                RaiseEvent GetAllBaseFoodCategoriesCompleted(Me, New GetAllBaseFoodCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAllMilkSubstitutionTypes", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllMilkSubstitutionTypes() As String
            ' Nothing from the reply is kept on this object, so every call makes a fresh round
            ' trip to the service and sends an identical request.
            Dim results() As Object = Me.Invoke("GetAllMilkSubstitutionTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllMilkSubstitutionTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMilkSubstitutionTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllMilkSubstitutionTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllMilkSubstitutionTypesAsync()
            Me.GetAllMilkSubstitutionTypesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllMilkSubstitutionTypesAsync(ByVal userState As Object)
            ' The check makes the setup idempotent: the first call creates the delegate, and every
            ' later call goes straight to InvokeAsync with the cached instance.
            If (Me.GetAllMilkSubstitutionTypesOperationCompleted Is Nothing) Then
                Me.GetAllMilkSubstitutionTypesOperationCompleted = AddressOf Me.OnGetAllMilkSubstitutionTypesOperationCompleted
            End If
            Me.InvokeAsync("GetAllMilkSubstitutionTypes", New Object(-1) {}, Me.GetAllMilkSubstitutionTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllMilkSubstitutionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllMilkSubstitutionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllMilkSubstitutionTypesCompleted(Me, New GetAllMilkSubstitutionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction ends in GetDefaultFoodPrescriptions and must equal the action the service
        ''' expects for this operation. A mismatch breaks only this method, since each method
        ''' carries its own attribute.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPrescriptions", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultFoodPrescriptions() As String
            Dim results() As Object = Me.Invoke("GetDefaultFoodPrescriptions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultFoodPrescriptions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodPrescriptions", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke returns the same kind of results array as Invoke, so index 0 is again the
        ''' single string return value.
        ''' </summary>
        Public Function EndGetDefaultFoodPrescriptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDefaultFoodPrescriptionsAsync()
            Me.GetDefaultFoodPrescriptionsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetDefaultFoodPrescriptionsAsync(ByVal userState As Object)
            If (Me.GetDefaultFoodPrescriptionsOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPrescriptionsOperationCompleted = AddressOf Me.OnGetDefaultFoodPrescriptionsOperationCompleted
            End If
            ' Calls started through GetDefaultFoodPrescriptionsAsync report only through
            ' GetDefaultFoodPrescriptionsCompleted. There is no IAsyncResult to pass to
            ' EndGetDefaultFoodPrescriptions, so the two asynchronous styles must not be mixed for
            ' a single call.
            Me.InvokeAsync("GetDefaultFoodPrescriptions", New Object(-1) {}, Me.GetDefaultFoodPrescriptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDefaultFoodPrescriptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPrescriptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDefaultFoodPrescriptionsCompleted(Me, New GetDefaultFoodPrescriptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodPackageInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodPackageInfo() As String
            ' The synchronous form ties up the calling thread for the whole network round trip. UI
            ' code can use GetFoodPackageInfoAsync to keep the thread free.
            Dim results() As Object = Me.Invoke("GetFoodPackageInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodPackageInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodPackageInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodPackageInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodPackageInfoAsync()
            Me.GetFoodPackageInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFoodPackageInfoAsync(ByVal userState As Object)
            If (Me.GetFoodPackageInfoOperationCompleted Is Nothing) Then
                Me.GetFoodPackageInfoOperationCompleted = AddressOf Me.OnGetFoodPackageInfoOperationCompleted
            End If
            ' The completion callback and userState reach OnGetFoodPackageInfoOperationCompleted
            ' unchanged, and userState is passed back to subscribers in the event args.
            Me.InvokeAsync("GetFoodPackageInfo", New Object(-1) {}, Me.GetFoodPackageInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodPackageInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodPackageInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodPackageInfoCompleted(Me, New GetFoodPackageInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodCategoryListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodCategoryListItems() As String
            ' Like the other getters, this sends an empty parameter array and reads exactly one
            ' string from results(0).
            Dim results() As Object = Me.Invoke("GetFoodCategoryListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodCategoryListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodCategoryListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodCategoryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodCategoryListItemsAsync()
            Me.GetFoodCategoryListItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFoodCategoryListItemsAsync(ByVal userState As Object)
            If (Me.GetFoodCategoryListItemsOperationCompleted Is Nothing) Then
                Me.GetFoodCategoryListItemsOperationCompleted = AddressOf Me.OnGetFoodCategoryListItemsOperationCompleted
            End If
            ' The delegate field passed here has just been ensured non-Nothing by the check above.
            ' Without that check, InvokeAsync would receive Nothing and no completion handler
            ' would run.
            Me.InvokeAsync("GetFoodCategoryListItems", New Object(-1) {}, Me.GetFoodCategoryListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodCategoryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodCategoryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the context captured when GetFoodCategoryListItemsAsync
                ' was called, not on the thread that received the network reply.
                RaiseEvent GetFoodCategoryListItemsCompleted(Me, New GetFoodCategoryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodDistributionItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodDistributionItems() As String
            ' A transport failure, such as an unreachable service, is thrown from this call just
            ' as a SOAP fault is; the method has no retry or fallback.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodDistributionItemsAsync()
            Me.GetFoodDistributionItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFoodDistributionItemsAsync(ByVal userState As Object)
            If (Me.GetFoodDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsOperationCompleted
            End If
            ' Unlike the Begin/End style, no IAsyncResult is returned. Results arrive only through
            ' GetFoodDistributionItemsCompleted, together with the userState given here.
            Me.InvokeAsync("GetFoodDistributionItems", New Object(-1) {}, Me.GetFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodDistributionItemsCompleted(Me, New GetFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction literal is split over two lines with &amp; _, and the pieces join to the
        ''' full .../GetFoodDistributionItemsForFoodItem action. Any edit must keep the joined value
        ''' equal to the operation name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodDistributionItemsFo"& _ 
            "rFoodItem", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String) As String
            ' Under wrapped literal binding the parameter name FoodItemID, with its capital F,
            ' becomes the XML element name, and XML names are case-sensitive. Nothing is not
            ' checked here; it is placed in the one-element array and handed to the serializer as
            ' it is.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument list must be built the same way as in the synchronous call, with
            ' FoodItemID as the only element, because BeginInvoke uses the same metadata to
            ' serialize it.
            Return Me.BeginInvoke("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodDistributionItemsForFoodItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodDistributionItemsForFoodItemAsync(ByVal FoodItemID As String)
            Me.GetFoodDistributionItemsForFoodItemAsync(FoodItemID, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodDistributionItemsForFoodItemAsync(ByVal FoodItemID As String, ByVal userState As Object)
            If (Me.GetFoodDistributionItemsForFoodItemOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsForFoodItemOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsForFoodItemOperationCompleted
            End If
            ' Each call with a different FoodItemID raises its own
            ' GetFoodDistributionItemsForFoodItemCompleted event. Because the event args do not
            ' echo FoodItemID, a caller that needs it back can pass it, or a record that holds it,
            ' as userState.
            Me.InvokeAsync("GetFoodDistributionItemsForFoodItem", New Object() {FoodItemID}, Me.GetFoodDistributionItemsForFoodItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodDistributionItemsForFoodItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodDistributionItemsForFoodItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here come from the FoodItemID-specific operation, so handlers of
                ' GetFoodDistributionItemsCompleted are not notified for these calls.
                RaiseEvent GetFoodDistributionItemsForFoodItemCompleted(Me, New GetFoodDistributionItemsForFoodItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDefaultFoodPackages", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDefaultFoodPackages() As String
            ' As with the other parameterless getters, an empty array is sent and a single string
            ' is read back from index 0.
            Dim results() As Object = Me.Invoke("GetDefaultFoodPackages", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultFoodPackages(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultFoodPackages", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultFoodPackages(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDefaultFoodPackagesAsync()
            Me.GetDefaultFoodPackagesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetDefaultFoodPackagesAsync(ByVal userState As Object)
            If (Me.GetDefaultFoodPackagesOperationCompleted Is Nothing) Then
                Me.GetDefaultFoodPackagesOperationCompleted = AddressOf Me.OnGetDefaultFoodPackagesOperationCompleted
            End If
            ' The cached delegate is shared by every pending GetDefaultFoodPackagesAsync call, and
            ' each call's completion is told apart by the userState passed alongside it.
            Me.InvokeAsync("GetDefaultFoodPackages", New Object(-1) {}, Me.GetDefaultFoodPackagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDefaultFoodPackagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultFoodPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True in the raised args when CancelAsync stopped the call with the
                ' matching userState, and Error holds any failure. Both must be checked before the
                ' reply is used.
                RaiseEvent GetDefaultFoodPackagesCompleted(Me, New GetDefaultFoodPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
