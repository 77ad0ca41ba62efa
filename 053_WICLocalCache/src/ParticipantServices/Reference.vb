' Calls a remote SOAP service from the client side through three operations, each taking one or
' two string identifiers and returning a string. Each operation can be reached four ways: a
' blocking call that sends the request through Invoke and unpacks the first reply element, a
' Begin/End pair on the base class's IAsyncResult pattern, and two Async overloads that later
' raise a Completed event. The event path keeps one callback field per operation, filled the first
' time it is needed, which turns the base class's completion notice into a typed event args
' object. The remaining classes each hold a completion's reply array, error, cancellation flag and
' user state, and rethrow any failure when Result is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached delegate handed to InvokeAsync for GetAgencyCaseLoad; it stays Nothing until the
        ''' first Async call, and from then on every call reuses the same delegate.
        ''' </summary>
        Private GetAgencyCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily filled callback cache as above, used only by the GetAgencyCaseLoadListItems
        ''' Async overloads.
        ''' </summary>
        Private GetAgencyCaseLoadListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily filled callback cache for the GetClinicCaseLoadListItems Async overloads; it
        ''' points to the private completion handler of that operation.
        ''' </summary>
        Private GetClinicCaseLoadListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetAgencyCaseLoad(ByVal AgencyId As String) As String
            ' Invoke blocks until the reply arrives and finds the SOAP action and namespaces
            ' through the attribute on the method named here, so the string must match this
            ' method's name; a SOAP fault or transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetAgencyCaseLoad", New Object() {AgencyId})
            ' Element 0 of the reply array is the operation's return value; if the reply carries
            ' no value, CType yields Nothing rather than an empty string.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgencyCaseLoad(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply; the IAsyncResult it returns must
            ' later be passed to EndGetAgencyCaseLoad to get the string and any error.
            Return Me.BeginInvoke("GetAgencyCaseLoad", New Object() {AgencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgencyCaseLoad(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished, and any failure from the request is
            ' thrown here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAgencyCaseLoadAsync(ByVal AgencyId As String)
            ' Passes Nothing as the user state; the base class needs a distinct state object for
            ' each call that is outstanding at the same time, so two overlapping stateless calls
            ' are not allowed.
            Me.GetAgencyCaseLoadAsync(AgencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAgencyCaseLoadAsync(ByVal AgencyId As String, ByVal userState As Object)
            ' Builds the delegate once and stores it, so repeated calls do not create a new
            ' delegate each time.
            If (Me.GetAgencyCaseLoadOperationCompleted Is Nothing) Then
                Me.GetAgencyCaseLoadOperationCompleted = AddressOf Me.OnGetAgencyCaseLoadOperationCompleted
            End If
            ' The base class captures the caller's synchronization context here, so the completion
            ' handler, and with it the Completed event, runs on that context, such as the UI
            ' thread of a forms application.
            Me.InvokeAsync("GetAgencyCaseLoad", New Object() {AgencyId}, Me.GetAgencyCaseLoadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for GetAgencyCaseLoadAsync; the base class passes an
        ''' InvokeCompletedEventArgs boxed as Object.
        ''' </summary>
        Private Sub OnGetAgencyCaseLoadOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing delegate field, which Visual Basic names with an Event
            ' suffix; with no handler attached, the result and any error are dropped without
            ' notice.
            If (Not (Me.GetAgencyCaseLoadCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always passing an InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the reply array, error, cancellation flag and user state into the typed
                ' args, whose Result then rethrows the error if one was set.
                RaiseEvent GetAgencyCaseLoadCompleted(Me, New GetAgencyCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyCaseLoadListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetAgencyCaseLoadListItems(ByVal AgencyId As String) As String
            ' Sends AgencyId as the single SOAP parameter; a blocking call that throws on a fault,
            ' like GetAgencyCaseLoad.
            Dim results() As Object = Me.Invoke("GetAgencyCaseLoadListItems", New Object() {AgencyId})
            ' The first reply element is the returned string, or Nothing when the service sends
            ' none.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgencyCaseLoadListItems(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns immediately; callback, if given, runs when the reply
            ' arrives, and asyncState is handed back through the IAsyncResult.
            Return Me.BeginInvoke("GetAgencyCaseLoadListItems", New Object() {AgencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgencyCaseLoadListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call begun by BeginGetAgencyCaseLoadListItems ends and rethrows any
            ' error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAgencyCaseLoadListItemsAsync(ByVal AgencyId As String)
            ' Forwards with a Nothing user state, so only one such call can be outstanding at a
            ' time.
            Me.GetAgencyCaseLoadListItemsAsync(AgencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAgencyCaseLoadListItemsAsync(ByVal AgencyId As String, ByVal userState As Object)
            ' First Async call stores the handler delegate; later calls skip this step.
            If (Me.GetAgencyCaseLoadListItemsOperationCompleted Is Nothing) Then
                Me.GetAgencyCaseLoadListItemsOperationCompleted = AddressOf Me.OnGetAgencyCaseLoadListItemsOperationCompleted
            End If
            ' Completion goes to OnGetAgencyCaseLoadListItemsOperationCompleted through the cached
            ' delegate, with userState passed through unchanged.
            Me.InvokeAsync("GetAgencyCaseLoadListItems", New Object() {AgencyId}, Me.GetAgencyCaseLoadListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's untyped completion notice into
        ''' GetAgencyCaseLoadListItemsCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetAgencyCaseLoadListItemsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber nothing is raised and any error from the call goes unreported.
            If (Not (Me.GetAgencyCaseLoadListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when the Async call started; handlers should
                ' check Error and Cancelled before reading Result.
                RaiseEvent GetAgencyCaseLoadListItemsCompleted(Me, New GetAgencyCaseLoadListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicCaseLoadListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetClinicCaseLoadListItems(ByVal ClinicId As String, ByVal AgencyId As String) As String
            ' The array order ClinicId, AgencyId must match the parameter order of this method;
            ' swapping them would send each value under the other parameter's name.
            Dim results() As Object = Me.Invoke("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId})
            ' Returns the first reply element as a string, or Nothing when the reply has no value.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClinicCaseLoadListItems(ByVal ClinicId As String, ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two parameters in the same order as the blocking call; pair each Begin with
            ' exactly one EndGetClinicCaseLoadListItems.
            Return Me.BeginInvoke("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClinicCaseLoadListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and surfaces any failure from the request as an
            ' exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClinicCaseLoadListItemsAsync(ByVal ClinicId As String, ByVal AgencyId As String)
            ' Uses a Nothing user state; overlapping calls need the three-argument overload with
            ' distinct states.
            Me.GetClinicCaseLoadListItemsAsync(ClinicId, AgencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClinicCaseLoadListItemsAsync(ByVal ClinicId As String, ByVal AgencyId As String, ByVal userState As Object)
            ' Creates the completion delegate the first time and keeps it for later calls.
            If (Me.GetClinicCaseLoadListItemsOperationCompleted Is Nothing) Then
                Me.GetClinicCaseLoadListItemsOperationCompleted = AddressOf Me.OnGetClinicCaseLoadListItemsOperationCompleted
            End If
            ' Both identifiers are sent in the same order as the blocking call, and userState
            ' comes back unchanged in the Completed event.
            Me.InvokeAsync("GetClinicCaseLoadListItems", New Object() {ClinicId, AgencyId}, Me.GetClinicCaseLoadListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler the base class calls when a GetClinicCaseLoadListItems Async request finishes,
        ''' fails or is cancelled.
        ''' </summary>
        Private Sub OnGetClinicCaseLoadListItemsOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to GetClinicCaseLoadListItemsCompleted.
            If (Not (Me.GetClinicCaseLoadListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the base class's results; reading Result on them
                ' throws if the call failed or was cancelled.
                RaiseEvent GetClinicCaseLoadListItemsCompleted(Me, New GetClinicCaseLoadListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base method with the same behavior: the pending Async call started with
            ' this same userState object is cancelled, so the state passed here must be the one
            ' given to the Async overload.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
        
        ''' <summary>
        ''' Raised only from OnGetAgencyCaseLoadOperationCompleted, and only after a
        ''' GetAgencyCaseLoadAsync call.
        ''' </summary>
        Public Event GetAgencyCaseLoadCompleted As GetAgencyCaseLoadCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetAgencyCaseLoadListItemsOperationCompleted once a
        ''' GetAgencyCaseLoadListItemsAsync call ends.
        ''' </summary>
        Public Event GetAgencyCaseLoadListItemsCompleted As GetAgencyCaseLoadListItemsCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetClinicCaseLoadListItemsOperationCompleted once a
        ''' GetClinicCaseLoadListItemsAsync call ends.
        ''' </summary>
        Public Event GetClinicCaseLoadListItemsCompleted As GetClinicCaseLoadListItemsCompletedEventHandler
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RejectExternalUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array as handed to the constructor; element 0 holds the operation's return value
        ''' and the array is not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args; error, cancelled and
        ''' userState go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, so results is never read
                ' after a failure.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to String; a Nothing element gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsExternalSystemAvailableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; only element 0 is used, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array itself and lets AsyncCompletedEventArgs store the error,
        ''' cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored failure or cancellation before the array is touched, which
                ' also covers a Nothing array after a failure.
                Me.RaiseExceptionIfNecessary
                ' Returns the first reply element as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompileListOfParticipantsWithoutExternalIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for this completion; element 0 is the returned string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructed inside the assembly only, from an InvokeCompletedEventArgs-style set of
        ''' values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result is the point where a failed or cancelled call becomes an
                ' exception; check Error and Cancelled first to avoid it.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to String without further checks.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveExternalIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the reply values; Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes exception, cancelled and userState to the base so Error, Cancelled and UserState
        ''' report them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any access to results when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' First element as a string, Nothing if the service returned none.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveExternalIDsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; element 0 carries the returned string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the array reference is stored as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation recorded in the base class is thrown here, wrapped as
                ' described for the first args class.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaterialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results and forwards the remaining values to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the read: a cancelled call throws InvalidOperationException, a failed one
                ' throws TargetInvocationException carrying Error.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaterialNameByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; only its first element is exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as the other args classes: results, exception, cancelled,
        ''' userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any recorded failure before the result is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first reply element as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaterialIDByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the reply array for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base class keeps the error, cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failed or cancelled call throws here.
                Me.RaiseExceptionIfNecessary
                ' Element 0 cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveMaterialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is expected to be a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array; the base class records error, cancellation and state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSet
            Get
                ' Throws for a failed or cancelled call, so the cast below only runs after
                ' success.
                Me.RaiseExceptionIfNecessary
                ' Unlike the string-returning args, element 0 is cast to DataSet; any other
                ' non-Nothing type raises InvalidCastException.
                Return CType(Me.results(0),DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaterialContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; element 0 is the returned string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor storing the reply array as passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A stored error or cancellation is thrown before any result is returned.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaterialContactByStatewicidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Forwards error, cancellation and user state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows failure or cancellation before reading results.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveMaterialContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array exposed through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor with the same four values as its sibling classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when Error is set or Cancelled is true.
                Me.RaiseExceptionIfNecessary
                ' First reply element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjunctiveEligibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the reply array; element 0 is the value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps results and passes the rest to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result is where a failed call's error is thrown, wrapped in
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveAdjunctiveEligibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is read as a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the array reference is kept as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSet
            Get
                ' Guards against reading a result from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to DataSet; Nothing passes through as Nothing.
                Return CType(Me.results(0),DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjunctiveEligibilityContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records results here and error, cancellation and state in the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjEligContactByStateWicIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-value constructor as the other args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call throws InvalidOperationException here, a failed one
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjEligContactByHouseholdIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the reply array as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; base class stores error, cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any recorded failure when Result is read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as String, or Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjEligContactByStateWicIDandScreenDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array and hands the other three values to the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation is thrown before results is touched.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAdjunctiveIDsFromContactsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor storing results unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the first reply element as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveAdjunctiveEligibilityContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results; error, cancellation and state go to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSet
            Get
                ' Guards the DataSet read against a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Element 0 cast to DataSet; a value of another type throws InvalidCastException.
                Return CType(Me.results(0),DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoadEBTHouseholdIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor with results, exception, cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result rethrows a recorded error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EbtResetBadPinCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; element 0 is the returned string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array; the base class holds the other values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the cast when the call did not succeed.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoadEBTHouseholdAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the reply values.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the array is stored as passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed or cancelled call throws here instead of returning a value.
                Me.RaiseExceptionIfNecessary
                ' First reply element as a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveEBTHouseholdAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array read by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Forwards exception, cancelled and userState to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows failure or cancellation before reading element 0.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetProxyDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, same shape as the other args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException on cancel or TargetInvocationException on
                ' error.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetProxyDOBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results; base stores error, cancellation and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure throws here.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveProxyDOBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; element 0 is the returned value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the array reference is kept without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any stored error or cancellation before the result is read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 cast to String, or Nothing when the reply held none.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
