' Acts as a SOAP client for the remote participant service: each operation sends a
' document-literal, wrapped request and returns the one string that comes back. Apart from the
' first handler, each operation here is offered three ways over the same call: a blocking method,
' a Begin/End pair for the IAsyncResult pattern, and an Async overload that reports through a
' Completed event. Only the blocking method carries the SOAP attributes. The other forms pass the
' same operation name string to the base class, which looks up the metadata by that name. Each
' Async form creates its callback delegate on first use and reuses it, and a private handler turns
' the base class's InvokeCompletedEventArgs into the operation's own event arguments.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for the asynchronous SaveRiskFactorReference call. The base class
        ''' calls it with an InvokeCompletedEventArgs, passed as Object, once the response, a fault
        ''' or a cancellation has arrived.
        ''' </summary>
        Private Sub OnSaveRiskFactorReferenceOperationCompleted(ByVal arg As Object)
            ' SaveRiskFactorReferenceCompletedEvent is the backing delegate VB generates for the
            ' event. Testing it for Nothing skips building event arguments when nobody has
            ' subscribed.
            If (Not (Me.SaveRiskFactorReferenceCompletedEvent) Is Nothing) Then
                ' The callback signature takes Object, so the cast is needed to reach Results,
                ' Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged, so a server fault reaches subscribers
                ' through Error instead of being thrown here.
                RaiseEvent SaveRiskFactorReferenceCompleted(Me, New SaveRiskFactorReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service contract
        ''' exactly. With Wrapped style, the argument sits inside an element named after the
        ''' operation, and the parameter name ageCategoryXml becomes the name of the child element,
        ''' so renaming the parameter changes the message. The extension attribute also covers the
        ''' Begin and Async forms, because they reach this method's metadata through its name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveAgeCategory(ByVal ageCategoryXml As String) As String
            ' The name passed to Invoke must equal this method's name, because the base class
            ' finds the SOAP metadata by it. The Object array supplies the arguments in
            ' declaration order. Invoke blocks until the reply arrives and throws on a SOAP fault
            ' or a transport failure.
            Dim results() As Object = Me.Invoke("SaveAgeCategory", New Object() {ageCategoryXml})
            ' A wrapped response yields one entry for the return value, so index 0 holds the
            ' string. CType passes a Nothing result through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same wire call without blocking. The callback runs when the call finishes,
        ''' and asyncState comes back through the IAsyncResult.
        ''' </summary>
        Public Function BeginSaveAgeCategory(ByVal ageCategoryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAgeCategory", New Object() {ageCategoryXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault raised during
            ' it. It takes the IAsyncResult that BeginSaveAgeCategory returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed event's UserState is Nothing for calls
        ''' started this way.
        ''' </summary>
        Public Overloads Sub SaveAgeCategoryAsync(ByVal ageCategoryXml As String)
            Me.SaveAgeCategoryAsync(ageCategoryXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveAgeCategoryAsync(ByVal ageCategoryXml As String, ByVal userState As Object)
            ' The delegate is built only while the field is Nothing, so later calls reuse one
            ' instance pointing at OnSaveAgeCategoryOperationCompleted.
            If (Me.SaveAgeCategoryOperationCompleted Is Nothing) Then
                Me.SaveAgeCategoryOperationCompleted = AddressOf Me.OnSaveAgeCategoryOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class runs the stored
            ' delegate, and userState is carried through to the event's UserState.
            Me.InvokeAsync("SaveAgeCategory", New Object() {ageCategoryXml}, Me.SaveAgeCategoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a SaveAgeCategoryAsync call completes and raises SaveAgeCategoryCompleted only
        ''' if a handler is attached. It follows the same flow as the handler above.
        ''' </summary>
        Private Sub OnSaveAgeCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAgeCategoryCompleted(Me, New SaveAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetAgeCategories takes no parameters, so the wrapped request element has no children.
        ''' The reply is the single string the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgeCategories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAgeCategories() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. That is how an operation without arguments is invoked.
            Dim results() As Object = Me.Invoke("GetAgeCategories", New Object(-1) {})
            ' As with every operation here, only the first result slot is read, because the return
            ' value is the only output.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgeCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must match the blocking form so that the base class
            ' serializes the same request.
            Return Me.BeginInvoke("GetAgeCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAgeCategories(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault raised during the asynchronous call surfaces here as an exception, not from
            ' BeginGetAgeCategories.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAgeCategoriesAsync()
            Me.GetAgeCategoriesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAgeCategoriesAsync(ByVal userState As Object)
            ' The callback delegate for GetAgeCategories is created on first use and kept for
            ' later calls.
            If (Me.GetAgeCategoriesOperationCompleted Is Nothing) Then
                Me.GetAgeCategoriesOperationCompleted = AddressOf Me.OnGetAgeCategoriesOperationCompleted
            End If
            ' userState is handed back unchanged in GetAgeCategoriesCompletedEventArgs, which lets
            ' a subscriber match replies to requests.
            Me.InvokeAsync("GetAgeCategories", New Object(-1) {}, Me.GetAgeCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgeCategoriesOperationCompleted(ByVal arg As Object)
            ' Building the event arguments is skipped when GetAgeCategoriesCompleted has no
            ' subscribers.
            If (Not (Me.GetAgeCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the reply array, and the event-args type reads the string
                ' from it.
                RaiseEvent GetAgeCategoriesCompleted(Me, New GetAgeCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in the opposite order from SaveAgeCategory. Attribute order
        ''' has no effect, so DeleteAgeCategory is configured the same way. The argument travels as
        ''' an element named ageCategoryXml.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteAgeCategory(ByVal ageCategoryXml As String) As String
            ' Blocks until the service answers the delete. A SOAP fault is thrown here, and
            ' otherwise the service's string reply is returned.
            Dim results() As Object = Me.Invoke("DeleteAgeCategory", New Object() {ageCategoryXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteAgeCategory(ByVal ageCategoryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array carries ageCategoryXml in the same position as the blocking
            ' call.
            Return Me.BeginInvoke("DeleteAgeCategory", New Object() {ageCategoryXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginDeleteAgeCategory. Errors from the remote
            ' call are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without state; the completed event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub DeleteAgeCategoryAsync(ByVal ageCategoryXml As String)
            Me.DeleteAgeCategoryAsync(ageCategoryXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteAgeCategoryAsync(ByVal ageCategoryXml As String, ByVal userState As Object)
            ' The delegate field for DeleteAgeCategory is filled once and shared by every later
            ' DeleteAgeCategoryAsync call.
            If (Me.DeleteAgeCategoryOperationCompleted Is Nothing) Then
                Me.DeleteAgeCategoryOperationCompleted = AddressOf Me.OnDeleteAgeCategoryOperationCompleted
            End If
            ' Returns immediately. The outcome, including any error or cancellation, arrives only
            ' through DeleteAgeCategoryCompleted.
            Me.InvokeAsync("DeleteAgeCategory", New Object() {ageCategoryXml}, Me.DeleteAgeCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAgeCategoryOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the outcome of the asynchronous delete is dropped,
            ' error included.
            If (Not (Me.DeleteAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAgeCategoryCompleted(Me, New DeleteAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteStateUseCaption sends its argument as an element named stateUseCaption inside the
        ''' wrapper, so that parameter name is part of the message format.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteStateUseCaption(ByVal stateUseCaption As String) As String
            ' The operation name string and the argument order must stay in step with the
            ' declaration above.
            Dim results() As Object = Me.Invoke("DeleteStateUseCaption", New Object() {stateUseCaption})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as the blocking form, but returns an IAsyncResult at once.
            Return Me.BeginInvoke("DeleteStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        Public Function EndDeleteStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's string reply, or throws the fault the remote call produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCaptionAsync(ByVal stateUseCaption As String)
            Me.DeleteStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        Public Overloads Sub DeleteStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it afterwards.
            If (Me.DeleteStateUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteStateUseCaptionOperationCompleted = AddressOf Me.OnDeleteStateUseCaptionOperationCompleted
            End If
            ' The base class calls OnDeleteStateUseCaptionOperationCompleted through the stored
            ' delegate when the call ends.
            Me.InvokeAsync("DeleteStateUseCaption", New Object() {stateUseCaption}, Me.DeleteStateUseCaptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteStateUseCaptionOperationCompleted(ByVal arg As Object)
            ' Skips the work when DeleteStateUseCaptionCompleted has no subscribers.
            If (Not (Me.DeleteStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as received.
                RaiseEvent DeleteStateUseCaptionCompleted(Me, New DeleteStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteStateUseCode sends stateUseCode as the only child of the wrapper element and
        ''' returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteStateUseCode(ByVal stateUseCode As String) As String
            ' The name "DeleteStateUseCode" must match this method, because that string is how the
            ' base class finds the SOAP settings above.
            Dim results() As Object = Me.Invoke("DeleteStateUseCode", New Object() {stateUseCode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteStateUseCode(ByVal stateUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request. The callback and asyncState are passed
            ' straight to the base class.
            Return Me.BeginInvoke("DeleteStateUseCode", New Object() {stateUseCode}, callback, asyncState)
        End Function
        
        Public Function EndDeleteStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished yet, then yields the reply string or rethrows
            ' the remote fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCodeAsync(ByVal stateUseCode As String)
            Me.DeleteStateUseCodeAsync(stateUseCode, Nothing)
        End Sub
        
        Public Overloads Sub DeleteStateUseCodeAsync(ByVal stateUseCode As String, ByVal userState As Object)
            ' The delegate field is initialised only on the first DeleteStateUseCodeAsync call.
            If (Me.DeleteStateUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteStateUseCodeOperationCompleted = AddressOf Me.OnDeleteStateUseCodeOperationCompleted
            End If
            ' Returns without waiting. The result is reported through DeleteStateUseCodeCompleted.
            Me.InvokeAsync("DeleteStateUseCode", New Object() {stateUseCode}, Me.DeleteStateUseCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteStateUseCodeOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.DeleteStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteStateUseCodeCompleted(Me, New DeleteStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetFixedLocationListItems has no parameters. Its reply is a single string returned as
        ''' is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFixedLocationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetFixedLocationListItems() As String
            ' Zero-element argument array, because the operation takes no inputs.
            Dim results() As Object = Me.Invoke("GetFixedLocationListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFixedLocationListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless call asynchronously with an empty argument array.
            Return Me.BeginInvoke("GetFixedLocationListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFixedLocationListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the call started by BeginGetFixedLocationListItems and returns slot 0 of the
            ' reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without a userState.
        ''' </summary>
        Public Overloads Sub GetFixedLocationListItemsAsync()
            Me.GetFixedLocationListItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFixedLocationListItemsAsync(ByVal userState As Object)
            ' The callback delegate is built on first use and reused afterwards.
            If (Me.GetFixedLocationListItemsOperationCompleted Is Nothing) Then
                Me.GetFixedLocationListItemsOperationCompleted = AddressOf Me.OnGetFixedLocationListItemsOperationCompleted
            End If
            ' The reply and any error arrive later through GetFixedLocationListItemsCompleted.
            Me.InvokeAsync("GetFixedLocationListItems", New Object(-1) {}, Me.GetFixedLocationListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFixedLocationListItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached.
            If (Not (Me.GetFixedLocationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFixedLocationListItemsCompleted(Me, New GetFixedLocationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetHealthFacilities is parameterless and returns one string from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHealthFacilities", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetHealthFacilities() As String
            ' The empty array means the wrapped request element has no child elements.
            Dim results() As Object = Me.Invoke("GetHealthFacilities", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHealthFacilities(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same call. asyncState comes back on the IAsyncResult.
            Return Me.BeginInvoke("GetHealthFacilities", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHealthFacilities(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the remote call, otherwise returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetHealthFacilitiesAsync()
            Me.GetHealthFacilitiesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetHealthFacilitiesAsync(ByVal userState As Object)
            ' Creates the completion delegate for GetHealthFacilities once.
            If (Me.GetHealthFacilitiesOperationCompleted Is Nothing) Then
                Me.GetHealthFacilitiesOperationCompleted = AddressOf Me.OnGetHealthFacilitiesOperationCompleted
            End If
            ' The completion is routed to OnGetHealthFacilitiesOperationCompleted through the
            ' stored delegate.
            Me.InvokeAsync("GetHealthFacilities", New Object(-1) {}, Me.GetHealthFacilitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHealthFacilitiesOperationCompleted(ByVal arg As Object)
            ' Event arguments are created only when GetHealthFacilitiesCompleted has subscribers.
            If (Not (Me.GetHealthFacilitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHealthFacilitiesCompleted(Me, New GetHealthFacilitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveStateUseCode names its parameter StateUseCodeXml with a leading capital. That exact
        ''' spelling becomes the request element name, so changing the case changes what the service
        ''' receives.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStateUseCode(ByVal StateUseCodeXml As String) As String
            ' The single argument is placed in slot 0 to match the one declared parameter.
            Dim results() As Object = Me.Invoke("SaveStateUseCode", New Object() {StateUseCodeXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveStateUseCode(ByVal StateUseCodeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. It uses the same operation name and argument order as the
            ' blocking call.
            Return Me.BeginInvoke("SaveStateUseCode", New Object() {StateUseCodeXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply of the save, or throws the fault reported for it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without state; UserState on the event will be Nothing.
        ''' </summary>
        Public Overloads Sub SaveStateUseCodeAsync(ByVal StateUseCodeXml As String)
            Me.SaveStateUseCodeAsync(StateUseCodeXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveStateUseCodeAsync(ByVal StateUseCodeXml As String, ByVal userState As Object)
            ' The delegate is stored on first use, so every later SaveStateUseCodeAsync call
            ' shares it.
            If (Me.SaveStateUseCodeOperationCompleted Is Nothing) Then
                Me.SaveStateUseCodeOperationCompleted = AddressOf Me.OnSaveStateUseCodeOperationCompleted
            End If
            ' The outcome is delivered only through SaveStateUseCodeCompleted.
            Me.InvokeAsync("SaveStateUseCode", New Object() {StateUseCodeXml}, Me.SaveStateUseCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveStateUseCodeOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completion is ignored.
            If (Not (Me.SaveStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStateUseCodeCompleted(Me, New SaveStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveGSControl sends gsControlXml inside the wrapper element and returns the reply
        ''' string. Compression comes from the extension attribute, like the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGSControl", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveGSControl(ByVal gsControlXml As String) As String
            ' Blocks until the service replies. Faults are thrown here.
            Dim results() As Object = Me.Invoke("SaveGSControl", New Object() {gsControlXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveGSControl(ByVal gsControlXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveGSControl without blocking. The IAsyncResult must later be passed to
            ' EndSaveGSControl.
            Return Me.BeginInvoke("SaveGSControl", New Object() {gsControlXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveGSControl(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and returns the first result slot.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveGSControlAsync(ByVal gsControlXml As String)
            Me.SaveGSControlAsync(gsControlXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveGSControlAsync(ByVal gsControlXml As String, ByVal userState As Object)
            ' The completion delegate for SaveGSControl is set up once.
            If (Me.SaveGSControlOperationCompleted Is Nothing) Then
                Me.SaveGSControlOperationCompleted = AddressOf Me.OnSaveGSControlOperationCompleted
            End If
            ' Returns at once. SaveGSControlCompleted reports the result, error or cancellation.
            Me.InvokeAsync("SaveGSControl", New Object() {gsControlXml}, Me.SaveGSControlOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGSControlOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists.
            If (Not (Me.SaveGSControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGSControlCompleted(Me, New SaveGSControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveGSChangeHouseholdId sends gsChangeHouseholdIdXml as its only argument and returns
        ''' the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGSChangeHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveGSChangeHouseholdId(ByVal gsChangeHouseholdIdXml As String) As String
            ' The operation name string must match the method name for the base class to find its
            ' SOAP settings.
            Dim results() As Object = Me.Invoke("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveGSChangeHouseholdId(ByVal gsChangeHouseholdIdXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start using the same one-element argument array.
            Return Me.BeginInvoke("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveGSChangeHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Yields the reply string or rethrows the remote error for the call begun by
            ' BeginSaveGSChangeHouseholdId.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveGSChangeHouseholdIdAsync(ByVal gsChangeHouseholdIdXml As String)
            Me.SaveGSChangeHouseholdIdAsync(gsChangeHouseholdIdXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveGSChangeHouseholdIdAsync(ByVal gsChangeHouseholdIdXml As String, ByVal userState As Object)
            ' The delegate is created only while its field is Nothing, then reused.
            If (Me.SaveGSChangeHouseholdIdOperationCompleted Is Nothing) Then
                Me.SaveGSChangeHouseholdIdOperationCompleted = AddressOf Me.OnSaveGSChangeHouseholdIdOperationCompleted
            End If
            ' The result comes back through SaveGSChangeHouseholdIdCompleted.
            Me.InvokeAsync("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml}, Me.SaveGSChangeHouseholdIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGSChangeHouseholdIdOperationCompleted(ByVal arg As Object)
            ' No event arguments are built when nothing is subscribed.
            If (Not (Me.SaveGSChangeHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGSChangeHouseholdIdCompleted(Me, New SaveGSChangeHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetGSChangeHouseholdId takes StateWicId, sent under that exact element name. It returns
        ''' the service's string reply.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetGSChangeHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGSChangeHouseholdId(ByVal StateWicId As String) As String
            ' StateWicId fills the single argument slot. A Nothing value is passed through to the
            ' serializer as is.
            Dim results() As Object = Me.Invoke("GetGSChangeHouseholdId", New Object() {StateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGSChangeHouseholdId(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking. The callback and asyncState go to the base class
            ' unchanged.
            Return Me.BeginInvoke("GetGSChangeHouseholdId", New Object() {StateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetGSChangeHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetGSChangeHouseholdId. It returns the reply
            ' string from slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetGSChangeHouseholdIdAsync(ByVal StateWicId As String)
            Me.GetGSChangeHouseholdIdAsync(StateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetGSChangeHouseholdIdAsync(ByVal StateWicId As String, ByVal userState As Object)
            ' The completion delegate for this lookup is created on the first call and kept.
            If (Me.GetGSChangeHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetGSChangeHouseholdIdOperationCompleted = AddressOf Me.OnGetGSChangeHouseholdIdOperationCompleted
            End If
            ' Returns immediately. The lookup result is delivered by
            ' GetGSChangeHouseholdIdCompleted.
            Me.InvokeAsync("GetGSChangeHouseholdId", New Object() {StateWicId}, Me.GetGSChangeHouseholdIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGSChangeHouseholdIdOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when it has no handlers.
            If (Not (Me.GetGSChangeHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array, error, cancellation flag and userState are wrapped into
                ' GetGSChangeHouseholdIdCompletedEventArgs for subscribers.
                RaiseEvent GetGSChangeHouseholdIdCompleted(Me, New GetGSChangeHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
