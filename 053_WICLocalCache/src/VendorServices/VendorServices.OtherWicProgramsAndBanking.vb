' Client-side SOAP proxy members that send store type, other WIC program and question, wholesaler,
' banking, item purchase size and food distribution item requests to a remote vendor web service
' and return the service's reply as a String. Most operations come in three calling styles that
' share one wire call: a blocking method built on Invoke, a Begin/End pair built on BeginInvoke
' and EndInvoke, and an event-based Async overload pair that goes through InvokeAsync and a
' private completion handler which raises a Completed event. The operation name string handed to
' the base class must match the attributed blocking method, because SoapHttpClientProtocol reads
' the SOAP action, namespaces and method attributes from that method for all three styles. Each
' event-based path creates its completion delegate on first use, stores it in a per-operation
' field and reuses it on later calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Request and response are document/literal with parameters wrapped in an element named
        ''' after the operation, in the service namespace shown. These attributes also govern
        ''' BeginDeleteStoreType and DeleteStoreTypeAsync, because those pass the same operation
        ''' name and the base class resolves every style through this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteStoreType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteStoreType(ByVal storeType As String) As String
            ' Invoke serializes the argument array in the order of this method's parameters and
            ' blocks until the reply arrives. A SOAP fault or transport failure is thrown here
            ' instead of being returned.
            Dim results() As Object = Me.Invoke("DeleteStoreType", New Object() {storeType})
            ' results(0) holds the single return value. If the reply carries no value, CType
            ' yields Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking. The returned IAsyncResult must later be passed to
        ''' EndDeleteStoreType on this same proxy instance. callback runs when the reply arrives and
        ''' can read asyncState back through AsyncState.
        ''' </summary>
        Public Function BeginDeleteStoreType(ByVal storeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStoreType", New Object() {storeType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure from it, so errors
        ''' on the Begin path surface here, not in BeginDeleteStoreType.
        ''' </summary>
        Public Function EndDeleteStoreType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based call with Nothing as user state, so the Completed event reports
        ''' Nothing as UserState.
        ''' </summary>
        Public Overloads Sub DeleteStoreTypeAsync(ByVal storeType As String)
            Me.DeleteStoreTypeAsync(storeType, Nothing)
        End Sub
        
        Public Overloads Sub DeleteStoreTypeAsync(ByVal storeType As String, ByVal userState As Object)
            ' The completion delegate is built once and kept in this field, so repeated calls
            ' reuse one SendOrPostCallback instead of allocating a new one per request.
            If (Me.DeleteStoreTypeOperationCompleted Is Nothing) Then
                Me.DeleteStoreTypeOperationCompleted = AddressOf Me.OnDeleteStoreTypeOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the cached delegate is posted
            ' through the synchronization context captured at this call, so a call made on a UI
            ' thread completes on that thread.
            Me.InvokeAsync("DeleteStoreType", New Object() {storeType}, Me.DeleteStoreTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that InvokeAsync posts back. arg carries the results, error,
        ''' cancellation flag and user state of one finished call.
        ''' </summary>
        Private Sub OnDeleteStoreTypeOperationCompleted(ByVal arg As Object)
            ' DeleteStoreTypeCompletedEvent is the backing field Visual Basic generates for the
            ' DeleteStoreTypeCompleted event. It is Nothing when no handler is attached, and then
            ' the outcome is dropped without building event args.
            If (Not (Me.DeleteStoreTypeCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its callback an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. A failed or cancelled call therefore still raises the event, and handlers
                ' must check Error and Cancelled before using the result.
                RaiseEvent DeleteStoreTypeCompleted(Me, New DeleteStoreTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation: the wrapped request element has no children, and the reply text
        ''' is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherWicPrograms", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOtherWicPrograms() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives a zero-length array to
            ' match the zero parameters of GetOtherWicPrograms.
            Dim results() As Object = Me.Invoke("GetOtherWicPrograms", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the parameterless call. Only the callback and state are supplied, and the
        ''' same empty argument array is sent.
        ''' </summary>
        Public Function BeginGetOtherWicPrograms(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherWicPrograms", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetOtherWicPrograms. EndInvoke blocks until the call
        ''' completes and rethrows its failure, if any.
        ''' </summary>
        Public Function EndGetOtherWicPrograms(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Event-based start with no user state.
        ''' </summary>
        Public Overloads Sub GetOtherWicProgramsAsync()
            Me.GetOtherWicProgramsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetOtherWicProgramsAsync(ByVal userState As Object)
            ' Each operation has its own delegate field, so GetOtherWicProgramsCompleted is raised
            ' only by this operation's handler, never by another operation's reply.
            If (Me.GetOtherWicProgramsOperationCompleted Is Nothing) Then
                Me.GetOtherWicProgramsOperationCompleted = AddressOf Me.OnGetOtherWicProgramsOperationCompleted
            End If
            ' The empty argument array must stay consistent with the parameterless blocking
            ' method, since the base class checks the call against that method's signature.
            Me.InvokeAsync("GetOtherWicPrograms", New Object(-1) {}, Me.GetOtherWicProgramsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherWicProgramsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is subscribed to GetOtherWicProgramsCompleted.
            If (Not (Me.GetOtherWicProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a caller with several calls in flight tell which request this
                ' result belongs to.
                RaiseEvent GetOtherWicProgramsCompleted(Me, New GetOtherWicProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' VendorId is sent as the single wrapped parameter element. In literal wrapped style the
        ''' element name comes from this parameter name, so renaming or recasing it changes the XML
        ''' the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherQuestions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOtherQuestions(ByVal VendorId As String) As String
            ' The one-element array carries VendorId in the position of the method's only
            ' parameter. A Nothing VendorId is sent as is, with no check on the client side.
            Dim results() As Object = Me.Invoke("GetOtherQuestions", New Object() {VendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. Match it with EndGetOtherQuestions on the same proxy.
        ''' </summary>
        Public Function BeginGetOtherQuestions(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherQuestions", New Object() {VendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the Begin call and otherwise returns the reply as a String.
        ''' </summary>
        Public Function EndGetOtherQuestions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetOtherQuestionsAsync(ByVal VendorId As String)
            Me.GetOtherQuestionsAsync(VendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetOtherQuestionsAsync(ByVal VendorId As String, ByVal userState As Object)
            ' The delegate is created only on the first event-based call. Later calls reuse the
            ' stored instance.
            If (Me.GetOtherQuestionsOperationCompleted Is Nothing) Then
                Me.GetOtherQuestionsOperationCompleted = AddressOf Me.OnGetOtherQuestionsOperationCompleted
            End If
            ' The result arrives later through GetOtherQuestionsCompleted, not as a return value.
            Me.InvokeAsync("GetOtherQuestions", New Object() {VendorId}, Me.GetOtherQuestionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherQuestionsOperationCompleted(ByVal arg As Object)
            ' No args are built unless at least one handler is attached to
            ' GetOtherQuestionsCompleted.
            If (Not (Me.GetOtherQuestionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers see failures here instead of
                ' as thrown exceptions.
                RaiseEvent GetOtherQuestionsCompleted(Me, New GetOtherQuestionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single parameter travels as an element named Id, and that element name is tied to
        ''' the parameter name here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppOtherQuestions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAppOtherQuestions(ByVal Id As String) As String
            ' Blocks until the service replies. A fault surfaces as an exception, not as a
            ' returned string.
            Dim results() As Object = Me.Invoke("GetAppOtherQuestions", New Object() {Id})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start for GetAppOtherQuestions. Finish it with EndGetAppOtherQuestions.
        ''' </summary>
        Public Function BeginGetAppOtherQuestions(ByVal Id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppOtherQuestions", New Object() {Id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any error from the asynchronous call before results(0) is read.
        ''' </summary>
        Public Function EndGetAppOtherQuestions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' User state defaults to Nothing.
        ''' </summary>
        Public Overloads Sub GetAppOtherQuestionsAsync(ByVal Id As String)
            Me.GetAppOtherQuestionsAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetAppOtherQuestionsAsync(ByVal Id As String, ByVal userState As Object)
            ' Lazily creates the per-operation completion delegate.
            If (Me.GetAppOtherQuestionsOperationCompleted Is Nothing) Then
                Me.GetAppOtherQuestionsOperationCompleted = AddressOf Me.OnGetAppOtherQuestionsOperationCompleted
            End If
            ' Returns before the reply arrives. Completion runs through
            ' OnGetAppOtherQuestionsOperationCompleted.
            Me.InvokeAsync("GetAppOtherQuestions", New Object() {Id}, Me.GetAppOtherQuestionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppOtherQuestionsOperationCompleted(ByVal arg As Object)
            ' No handler is attached when the backing event field is Nothing, so nothing is
            ' raised.
            If (Not (Me.GetAppOtherQuestionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppOtherQuestionsCompleted(Me, New GetAppOtherQuestionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole program record goes to the service as one String parameter. The proxy does not
        ''' inspect its content, and the XML serializer escapes any markup inside it as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOtherWicProgram", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOtherWicProgram(ByVal OtherWicProgram As String) As String
            ' The service's reply to the save is returned verbatim. Interpreting it is left to the
            ' caller.
            Dim results() As Object = Me.Invoke("SaveOtherWicProgram", New Object() {OtherWicProgram})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking save. Pair it with EndSaveOtherWicProgram on the same proxy.
        ''' </summary>
        Public Function BeginSaveOtherWicProgram(ByVal OtherWicProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOtherWicProgram", New Object() {OtherWicProgram}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the save and otherwise returns the reply text.
        ''' </summary>
        Public Function EndSaveOtherWicProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based save with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SaveOtherWicProgramAsync(ByVal OtherWicProgram As String)
            Me.SaveOtherWicProgramAsync(OtherWicProgram, Nothing)
        End Sub
        
        Public Overloads Sub SaveOtherWicProgramAsync(ByVal OtherWicProgram As String, ByVal userState As Object)
            ' Stores the completion delegate on first use.
            If (Me.SaveOtherWicProgramOperationCompleted Is Nothing) Then
                Me.SaveOtherWicProgramOperationCompleted = AddressOf Me.OnSaveOtherWicProgramOperationCompleted
            End If
            ' The outcome is reported through SaveOtherWicProgramCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("SaveOtherWicProgram", New Object() {OtherWicProgram}, Me.SaveOtherWicProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOtherWicProgramOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is subscribed.
            If (Not (Me.SaveOtherWicProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOtherWicProgramCompleted(Me, New SaveOtherWicProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same parameter name, OtherWicProgram, as SaveOtherWicProgram, so both requests
        ''' carry an element of that name. Only the operation name and SOAP action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOtherWicProgram", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteOtherWicProgram(ByVal OtherWicProgram As String) As String
            ' The delete request is built from the single String argument and blocks until the
            ' service answers.
            Dim results() As Object = Me.Invoke("DeleteOtherWicProgram", New Object() {OtherWicProgram})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking delete. Finish it with EndDeleteOtherWicProgram.
        ''' </summary>
        Public Function BeginDeleteOtherWicProgram(ByVal OtherWicProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteOtherWicProgram", New Object() {OtherWicProgram}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the delete is rethrown here.
        ''' </summary>
        Public Function EndDeleteOtherWicProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub DeleteOtherWicProgramAsync(ByVal OtherWicProgram As String)
            Me.DeleteOtherWicProgramAsync(OtherWicProgram, Nothing)
        End Sub
        
        Public Overloads Sub DeleteOtherWicProgramAsync(ByVal OtherWicProgram As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it on later calls.
            If (Me.DeleteOtherWicProgramOperationCompleted Is Nothing) Then
                Me.DeleteOtherWicProgramOperationCompleted = AddressOf Me.OnDeleteOtherWicProgramOperationCompleted
            End If
            ' DeleteOtherWicProgramCompleted reports the result later.
            Me.InvokeAsync("DeleteOtherWicProgram", New Object() {OtherWicProgram}, Me.DeleteOtherWicProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOtherWicProgramOperationCompleted(ByVal arg As Object)
            ' No args are built unless a handler is attached to DeleteOtherWicProgramCompleted.
            If (Not (Me.DeleteOtherWicProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteOtherWicProgramCompleted(Me, New DeleteOtherWicProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter element is named wholesaler, in lower case, taken from the parameter name
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteWholesaler(ByVal wholesaler As String) As String
            ' Sends the wholesaler string and blocks for the reply.
            Dim results() As Object = Me.Invoke("DeleteWholesaler", New Object() {wholesaler})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the wholesaler delete without blocking.
        ''' </summary>
        Public Function BeginDeleteWholesaler(ByVal wholesaler As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWholesaler", New Object() {wholesaler}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the delete, otherwise returns the reply.
        ''' </summary>
        Public Function EndDeleteWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' User state defaults to Nothing.
        ''' </summary>
        Public Overloads Sub DeleteWholesalerAsync(ByVal wholesaler As String)
            Me.DeleteWholesalerAsync(wholesaler, Nothing)
        End Sub
        
        Public Overloads Sub DeleteWholesalerAsync(ByVal wholesaler As String, ByVal userState As Object)
            ' Lazily creates the delegate for this operation.
            If (Me.DeleteWholesalerOperationCompleted Is Nothing) Then
                Me.DeleteWholesalerOperationCompleted = AddressOf Me.OnDeleteWholesalerOperationCompleted
            End If
            ' Returns immediately. OnDeleteWholesalerOperationCompleted handles the reply.
            Me.InvokeAsync("DeleteWholesaler", New Object() {wholesaler}, Me.DeleteWholesalerOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteWholesalerOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is subscribed to DeleteWholesalerCompleted.
            If (Not (Me.DeleteWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteWholesalerCompleted(Me, New DeleteWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call. The service decides what price data to return, and the reply string
        ''' is passed back unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingPriceInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankingPriceInfo() As String
            ' The zero-length array matches the method's zero parameters.
            Dim results() As Object = Me.Invoke("GetBankingPriceInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. Only the callback and state are supplied.
        ''' </summary>
        Public Function BeginGetBankingPriceInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankingPriceInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call completes and rethrows its failure, if any.
        ''' </summary>
        Public Function EndGetBankingPriceInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetBankingPriceInfoAsync()
            Me.GetBankingPriceInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBankingPriceInfoAsync(ByVal userState As Object)
            ' The delegate is stored on first use.
            If (Me.GetBankingPriceInfoOperationCompleted Is Nothing) Then
                Me.GetBankingPriceInfoOperationCompleted = AddressOf Me.OnGetBankingPriceInfoOperationCompleted
            End If
            ' The same empty argument array is sent as on the blocking path.
            Me.InvokeAsync("GetBankingPriceInfo", New Object(-1) {}, Me.GetBankingPriceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingPriceInfoOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetBankingPriceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingPriceInfoCompleted(Me, New GetBankingPriceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning the service's reply as a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingVendorFileItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankingVendorFileItems() As String
            ' Blocks for the reply. Faults are thrown.
            Dim results() As Object = Me.Invoke("GetBankingVendorFileItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Pair it with EndGetBankingVendorFileItems.
        ''' </summary>
        Public Function BeginGetBankingVendorFileItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankingVendorFileItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows errors from the asynchronous call.
        ''' </summary>
        Public Function EndGetBankingVendorFileItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' User state defaults to Nothing.
        ''' </summary>
        Public Overloads Sub GetBankingVendorFileItemsAsync()
            Me.GetBankingVendorFileItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBankingVendorFileItemsAsync(ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.GetBankingVendorFileItemsOperationCompleted Is Nothing) Then
                Me.GetBankingVendorFileItemsOperationCompleted = AddressOf Me.OnGetBankingVendorFileItemsOperationCompleted
            End If
            ' The reply arrives through GetBankingVendorFileItemsCompleted.
            Me.InvokeAsync("GetBankingVendorFileItems", New Object(-1) {}, Me.GetBankingVendorFileItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingVendorFileItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is subscribed.
            If (Not (Me.GetBankingVendorFileItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingVendorFileItemsCompleted(Me, New GetBankingVendorFileItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call. Its name in the request must match GetBankingNewFIIssuanceInfo
        ''' exactly, including the FI casing, because the SOAP action and wrapper element use it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingNewFIIssuanceInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankingNewFIIssuanceInfo() As String
            ' Blocks until the service replies.
            Dim results() As Object = Me.Invoke("GetBankingNewFIIssuanceInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking.
        ''' </summary>
        Public Function BeginGetBankingNewFIIssuanceInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankingNewFIIssuanceInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure, otherwise returns the reply text.
        ''' </summary>
        Public Function EndGetBankingNewFIIssuanceInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetBankingNewFIIssuanceInfoAsync()
            Me.GetBankingNewFIIssuanceInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBankingNewFIIssuanceInfoAsync(ByVal userState As Object)
            ' Lazily creates this operation's delegate.
            If (Me.GetBankingNewFIIssuanceInfoOperationCompleted Is Nothing) Then
                Me.GetBankingNewFIIssuanceInfoOperationCompleted = AddressOf Me.OnGetBankingNewFIIssuanceInfoOperationCompleted
            End If
            ' The result is delivered to GetBankingNewFIIssuanceInfoCompleted.
            Me.InvokeAsync("GetBankingNewFIIssuanceInfo", New Object(-1) {}, Me.GetBankingNewFIIssuanceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingNewFIIssuanceInfoOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetBankingNewFIIssuanceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingNewFIIssuanceInfoCompleted(Me, New GetBankingNewFIIssuanceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' foodItemId is an Integer, so the serializer writes it as an int element and only values
        ''' that fit Int32 can be sent. It is the only non-String parameter among these operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetItemPurchaseSizes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As String
            ' The Integer is boxed into the Object array. The serializer reads it back by the
            ' parameter's declared type.
            Dim results() As Object = Me.Invoke("GetItemPurchaseSizes", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The boxed id is sent as on the blocking path.
        ''' </summary>
        Public Function BeginGetItemPurchaseSizes(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetItemPurchaseSizes", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure and returns the reply as a String.
        ''' </summary>
        Public Function EndGetItemPurchaseSizes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' User state defaults to Nothing. The id is passed through unchanged.
        ''' </summary>
        Public Overloads Sub GetItemPurchaseSizesAsync(ByVal foodItemId As Integer)
            Me.GetItemPurchaseSizesAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetItemPurchaseSizesAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use.
            If (Me.GetItemPurchaseSizesOperationCompleted Is Nothing) Then
                Me.GetItemPurchaseSizesOperationCompleted = AddressOf Me.OnGetItemPurchaseSizesOperationCompleted
            End If
            ' Returns before the reply arrives. GetItemPurchaseSizesCompleted carries the result.
            Me.InvokeAsync("GetItemPurchaseSizes", New Object() {foodItemId}, Me.GetItemPurchaseSizesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetItemPurchaseSizesOperationCompleted(ByVal arg As Object)
            ' No args are built unless a handler is subscribed.
            If (Not (Me.GetItemPurchaseSizesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetItemPurchaseSizesCompleted(Me, New GetItemPurchaseSizesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The item is passed as one String parameter named foodDistributionItemXml. The proxy
        ''' sends it as text, and the serializer escapes any markup it contains.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteFoodDistributionItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteFoodDistributionItem(ByVal foodDistributionItemXml As String) As String
            ' Blocks until the service replies. Faults are thrown.
            Dim results() As Object = Me.Invoke("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Finish it with EndDeleteFoodDistributionItem on the same proxy.
        ''' </summary>
        Public Function BeginDeleteFoodDistributionItem(ByVal foodDistributionItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any failure of the delete before results(0) is converted to String.
        ''' </summary>
        Public Function EndDeleteFoodDistributionItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
