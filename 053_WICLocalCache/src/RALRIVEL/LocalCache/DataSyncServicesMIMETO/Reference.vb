' Calls two parameterless SOAP operations on a remote service through the base
' SoapHttpClientProtocol: one returns a Boolean and the other a String. Each operation has three
' forms. The blocking call and the Begin/End pair both unpack element 0 of the response array. The
' event form sends completion through a cached SendOrPostCallback into a typed
' AsyncCompletedEventArgs subclass. The endpoint address is read from application settings when
' the client is constructed. The shadowing Url and UseDefaultCredentials properties share a flag,
' so default credentials granted for a localhost endpoint are withdrawn when the URL moves
' elsewhere, unless a caller set them deliberately.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.DataSyncServicesMIMETO
    
    ''' <summary>
    ''' SOAP client for the MIMETO data sync service. It checks reachability and fetches the clinic
    ''' list, either synchronously, with Begin/End pairs, or through completion events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DataSyncServicesSoapMIMETO", [Namespace]:="http://tempuri.org/")>  _
    Public Class DataSyncServicesMIMETO
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first IsConnectedAsync call and reused afterwards, so every event-based
        ''' IsConnected completion runs OnIsConnectedOperationCompleted.
        ''' </summary>
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created on the first GetAllMIMETO_ClinicsAsync call and then reused in the same way as
        ''' the IsConnected callback.
        ''' </summary>
        Private GetAllMIMETO_ClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credentials count as the caller's choice; the Url setter only switches
        ''' UseDefaultCredentials off while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowing Url property runs its credential check before the
            ' branch below sets the flag.
            Me.Url = My.MySettings.Default.Ralrivel_LocalCache_DataSyncServicesMIMETO_DataSyncServicesMIMETO
            ' A localhost endpoint on port 1024 or above gets the current user's credentials, and
            ' the flag stays False so a later move to another host drops them. Any other URL marks
            ' credentials as explicitly managed, which turns that reset off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the client starts on localhost port 8080 with the flag False, and then
                ' Url is set to a URL whose host is not localhost. All three tests hold, so
                ' default credentials are switched off. This check must run before the assignment
                ' below, because the first test reads the old URL.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any explicit assignment, even False, sets the flag, so later Url changes leave
                ' the credentials as the caller set them.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event IsConnectedCompleted As IsConnectedCompletedEventHandler
        
        Public Event GetAllMIMETO_ClinicsCompleted As GetAllMIMETO_ClinicsCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsConnected", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsConnected() As Boolean
            ' The operation takes no parameters, so the argument array is empty; the single return
            ' value arrives at index 0 of the results.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult returned by BeginIsConnected and casts the first response
        ''' element to Boolean.
        ''' </summary>
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsConnectedAsync()
            Me.IsConnectedAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is carried through to the completion event args and identifies this call to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub IsConnectedAsync(ByVal userState As Object)
            If (Me.IsConnectedOperationCompleted Is Nothing) Then
                Me.IsConnectedOperationCompleted = AddressOf Me.OnIsConnectedOperationCompleted
            End If
            Me.InvokeAsync("IsConnected", New Object(-1) {}, Me.IsConnectedOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsConnectedOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is dropped, including any error it carries.
            If (Not (Me.IsConnectedCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs holding the results, the
                ' error, the cancellation flag and the user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsConnectedCompleted(Me, New IsConnectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllMIMETO_Clinics", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllMIMETO_Clinics() As String
            ' The single String return value of the response is unpacked from index 0, as in
            ' IsConnected.
            Dim results() As Object = Me.Invoke("GetAllMIMETO_Clinics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllMIMETO_Clinics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMIMETO_Clinics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllMIMETO_Clinics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllMIMETO_ClinicsAsync()
            Me.GetAllMIMETO_ClinicsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllMIMETO_ClinicsAsync(ByVal userState As Object)
            ' Same lazy callback caching as IsConnectedAsync, so all clinic-list completions reach
            ' OnGetAllMIMETO_ClinicsOperationCompleted.
            If (Me.GetAllMIMETO_ClinicsOperationCompleted Is Nothing) Then
                Me.GetAllMIMETO_ClinicsOperationCompleted = AddressOf Me.OnGetAllMIMETO_ClinicsOperationCompleted
            End If
            Me.InvokeAsync("GetAllMIMETO_Clinics", New Object(-1) {}, Me.GetAllMIMETO_ClinicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllMIMETO_ClinicsOperationCompleted(ByVal arg As Object)
            ' Completions are discarded when no handler is attached.
            If (Not (Me.GetAllMIMETO_ClinicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllMIMETO_ClinicsCompleted(Me, New GetAllMIMETO_ClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending InvokeAsync call that was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for the host localhost, compared ignoring case, on port 1024 or
        ''' higher. For example, localhost on port 8080 gives True, while localhost on port 80 or
        ''' any other host on port 8080 gives False. A string that is not an absolute URI makes the
        ''' Uri constructor throw.
        ''' </summary>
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsConnectedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw response array from the invocation, of which only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs first, so reading Result after a failed or cancelled call
        ''' throws instead of returning a value.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllMIMETO_ClinicsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response array, of which only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As with IsConnected, reading this after an error or cancellation throws; otherwise it
        ''' casts element 0 to String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
