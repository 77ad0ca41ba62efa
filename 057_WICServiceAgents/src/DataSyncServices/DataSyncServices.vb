' Acts as a client proxy for a SOAP web service at the configured Url, exposing twelve remote
' operations in three forms each: a blocking call, a Begin/End pair, and an *Async call that
' reports through a Completed event. Every form passes the operation name and an argument array to
' the inherited Invoke, BeginInvoke or InvokeAsync. These serialize the request, send it, and hand
' back the response values as an Object array; for operations that return something, its first
' entry is cast to the declared type. Beyond the base class, the only state is one cached
' completion delegate per operation and a flag that decides whether changing Url may switch
' default credentials off. The credential logic runs only through this class's Shadows Url and
' UseDefaultCredentials members.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataSyncServices
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DataSyncServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/DataSyncServices"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Partial Public Class DataSyncServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate, created on its first async call and reused
        ''' after that. DebuggerStepThrough makes the debugger step over this class's code.
        ''' </summary>
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FileLengthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChangedDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOneChangedDataTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProcessChangedDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetClinicStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDSHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDSHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllDSHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMembersTransferedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' There are twelve such fields, one per operation. An operation added to the service needs
        ''' its own field, Completed event and On…Completed method, alongside its synchronous,
        ''' Begin/End and Async wrappers.
        ''' </summary>
        Private GetSyncTablesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor's URL
        ''' was not local. While it is False, moving Url away from a local address turns default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' With the default URL below, no port is given, so the port is 80, which is below 1024.
        ''' The local check is therefore False and the Else branch runs: default credentials are
        ''' left as the base class has them, and the flag is set True.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and credential properties exist
            ' before the shadowing Url setter below reads them.
            MyBase.New
            ' This assignment runs the shadowing Url setter while the flag is still False.
            Me.Url = "http://localhost/WicServicesTrunk/DataSyncServices.asmx"
            ' Only for a localhost URL with a port of 1024 or more are default credentials
            ' switched on here. They are recorded as not explicit, so a later move to a remote Url
            ' can switch them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the Shadows property also sets the explicit flag to True. That
                ' is why the next line must come after this one and put the flag back to False.
                Me.UseDefaultCredentials = true
                ' Without this reset, the flag would stay True and the Url setter's credential
                ' reset could never fire for this instance.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Once the flag is True, nothing in the class sets it back to False. From here on,
                ' Url changes never alter credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides. Code that holds the proxy as SoapHttpClientProtocol or
        ''' WebClientProtocol sets the base Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base value, so it also reflects a URL set through the
                ' base type's Url.
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used here so the explicit flag stays False. Going through this
                    ' class's UseDefaultCredentials would mark the change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the test, because the test needs the old URL
                ' still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks the choice as explicit, so later Url
        ''' changes stop touching credentials. The Shadows caveat on Url applies here too.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value directly, so it shows a change made by the Url setter,
                ' which writes the base property and bypasses this one.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The Url setter decides from this flag, not from the current credential value,
                ' whether it may reset credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events fire only for the *Async methods. They are posted to the
        ''' synchronization context that was current when the call started, which is the UI thread
        ''' when the call is started from a Windows Forms thread.
        ''' </summary>
        Public Event IsConnectedCompleted As IsConnectedCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnFileLengthOperationCompleted, so it fires for FileLengthAsync calls
        ''' and never for FileLength or BeginFileLength.
        ''' </summary>
        Public Event FileLengthCompleted As FileLengthCompletedEventHandler
        
        Public Event GetChangedDataCompleted As GetChangedDataCompletedEventHandler
        
        Public Event GetOneChangedDataTableCompleted As GetOneChangedDataTableCompletedEventHandler
        
        Public Event ProcessChangedDataCompleted As ProcessChangedDataCompletedEventHandler
        
        Public Event SetClinicStatusCompleted As SetClinicStatusCompletedEventHandler
        
        Public Event SaveDSHistoryCompleted As SaveDSHistoryCompletedEventHandler
        
        Public Event GetDSHistoryCompleted As GetDSHistoryCompletedEventHandler
        
        ''' <summary>
        ''' The results array passed to this event's argument object holds a DataSet. It is the only
        ''' event here whose payload is not a Boolean, Long or String.
        ''' </summary>
        Public Event GetAllDSHistoryCompleted As GetAllDSHistoryCompletedEventHandler
        
        Public Event GetMembersTransferedCompleted As GetMembersTransferedCompletedEventHandler
        
        Public Event LogMessagesCompleted As LogMessagesCompletedEventHandler
        
        Public Event GetSyncTablesCompleted As GetSyncTablesCompletedEventHandler
        
        ''' <summary>
        ''' The action URI, request and response namespaces, and Literal/Wrapped style must match
        ''' the service's WSDL. With Wrapped, each parameter name becomes an XML element name, so
        ''' renaming a VB parameter changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/IsConnected", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsConnected() As Boolean
            ' Invoke looks this method up by the name string, so the string must equal the VB
            ' method name. New Object(-1) {} is a zero-length array because the operation takes no
            ' parameters.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            ' results(0) holds the return value. A SOAP fault comes out of Invoke as SoapException
            ' and a transport failure as WebException, so this line is reached only on success.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' EndIsConnected must receive the IAsyncResult returned here. Server faults surface when
        ''' End is called, not in the callback.
        ''' </summary>
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns before the response arrives. If callback is not Nothing, it runs when the
            ' response comes in, and asyncState comes back as AsyncState on the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the response is still pending, then returns the same values the
            ' synchronous Invoke would have returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the only response value, because IsConnected has no ByRef parameters.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means CancelAsync cannot single out this call.
        ''' </summary>
        Public Overloads Sub IsConnectedAsync()
            Me.IsConnectedAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping calls that share the same non-Nothing userState are rejected by InvokeAsync,
        ''' so concurrent calls need distinct states.
        ''' </summary>
        Public Overloads Sub IsConnectedAsync(ByVal userState As Object)
            If (Me.IsConnectedOperationCompleted Is Nothing) Then
                Me.IsConnectedOperationCompleted = AddressOf Me.OnIsConnectedOperationCompleted
            End If
            ' Returns at once with the same empty argument array as the synchronous form. The
            ' response arrives later through OnIsConnectedOperationCompleted.
            Me.InvokeAsync("IsConnected", New Object(-1) {}, Me.IsConnectedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs supplied by the base class. When no handler is
        ''' attached, the result and any error are dropped without notice.
        ''' </summary>
        Private Sub OnIsConnectedOperationCompleted(ByVal arg As Object)
            ' IsConnectedCompletedEvent is the hidden field VB creates to back the event; Nothing
            ' means there are no handlers.
            If (Not (Me.IsConnectedCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs to the delegate given to
                ' InvokeAsync, so this cast matches what arrives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied onto this operation's own
                ' argument type. Handlers run inside this callback, before it returns.
                RaiseEvent IsConnectedCompleted(Me, New IsConnectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Long return holds lengths beyond Integer.MaxValue (2,147,483,647).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/FileLength", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function FileLength(ByVal FileName As String) As Long
            ' A single-element array carrying FileName. The proxy does no path checking; whatever
            ' string is given is sent as the element's text.
            Dim results() As Object = Me.Invoke("FileLength", New Object() {FileName})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Starts the same request as FileLength; EndFileLength collects the Long. The operation
        ''' name and argument list are repeated in every form, so any change to one must be copied
        ''' to all of them.
        ''' </summary>
        Public Function BeginFileLength(ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FileLength", New Object() {FileName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed, then yields the same Long as the synchronous form.
        ''' </summary>
        Public Function EndFileLength(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub FileLengthAsync(ByVal FileName As String)
            Me.FileLengthAsync(FileName, Nothing)
        End Sub
        
        Public Overloads Sub FileLengthAsync(ByVal FileName As String, ByVal userState As Object)
            If (Me.FileLengthOperationCompleted Is Nothing) Then
                Me.FileLengthOperationCompleted = AddressOf Me.OnFileLengthOperationCompleted
            End If
            ' The array captures the FileName reference at this moment, so reassigning the
            ' caller's variable afterwards does not change the request.
            Me.InvokeAsync("FileLength", New Object() {FileName}, Me.FileLengthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished FileLengthAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnFileLengthOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first means no argument object is built when no handler
            ' would receive it.
            If (Not (Me.FileLengthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FileLengthCompleted(Me, New FileLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CompressionSoapExtensionAttribute is listed first here and second on some other
        ''' operations. Attribute order has no effect, because each attribute is found by its type.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetChangedData", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChangedData(ByVal lastCheckoutDate As Date, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal userName As String, ByVal SyncDirection As Direction, ByVal machineName As String) As String
            ' Values are paired with parameters by position, so this array must follow the
            ' signature order. Date values are written as xs:dateTime, and their Kind decides
            ' whether a time-zone offset is sent.
            Dim results() As Object = Me.Invoke("GetChangedData", New Object() {lastCheckoutDate, BlockSize, Threshold, userName, SyncDirection, machineName})
            ' If the response carries no string, CType passes Nothing through, so callers should
            ' test for it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BlockSize and Threshold are sent as integers with no range check on this side. Zero or
        ''' negative values reach the server unchanged.
        ''' </summary>
        Public Function BeginGetChangedData(ByVal lastCheckoutDate As Date, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal userName As String, ByVal SyncDirection As Direction, ByVal machineName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetChangedData", New Object() {lastCheckoutDate, BlockSize, Threshold, userName, SyncDirection, machineName}, callback, asyncState)
        End Function
        
        Public Function EndGetChangedData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetChangedDataAsync(ByVal lastCheckoutDate As Date, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal userName As String, ByVal SyncDirection As Direction, ByVal machineName As String)
            Me.GetChangedDataAsync(lastCheckoutDate, BlockSize, Threshold, userName, SyncDirection, machineName, Nothing)
        End Sub
        
        Public Overloads Sub GetChangedDataAsync(ByVal lastCheckoutDate As Date, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal userName As String, ByVal SyncDirection As Direction, ByVal machineName As String, ByVal userState As Object)
            If (Me.GetChangedDataOperationCompleted Is Nothing) Then
                Me.GetChangedDataOperationCompleted = AddressOf Me.OnGetChangedDataOperationCompleted
            End If
            ' SyncDirection is boxed into the array. XmlSerializer writes enum values by their
            ' mapped names, so client and server must agree on the names in Direction.
            Me.InvokeAsync("GetChangedData", New Object() {lastCheckoutDate, BlockSize, Threshold, userName, SyncDirection, machineName}, Me.GetChangedDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' On this path a failed GetChangedData call reaches handlers only as Error; nothing is
        ''' thrown.
        ''' </summary>
        Private Sub OnGetChangedDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChangedDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChangedDataCompleted(Me, New GetChangedDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes eight request values, two of them dates: lastCheckoutDate and endDate. The proxy
        ''' never compares the two, so an endDate earlier than lastCheckoutDate is sent unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetOneChangedDataTable", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOneChangedDataTable(ByVal WicObjectID As String, ByVal lastCheckoutDate As Date, ByVal machineName As String, ByVal AgencyId As String, ByVal ClinicID As String, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal endDate As Date) As String
            ' These eight values are in parameter order. Adding a parameter means changing the
            ' signature, this array, and the Begin and Async copies together.
            Dim results() As Object = Me.Invoke("GetOneChangedDataTable", New Object() {WicObjectID, lastCheckoutDate, machineName, AgencyId, ClinicID, BlockSize, Threshold, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes ten parameters: the eight request values in the synchronous form's order, then
        ''' callback and asyncState. The last two are not sent to the server.
        ''' </summary>
        Public Function BeginGetOneChangedDataTable(ByVal WicObjectID As String, ByVal lastCheckoutDate As Date, ByVal machineName As String, ByVal AgencyId As String, ByVal ClinicID As String, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOneChangedDataTable", New Object() {WicObjectID, lastCheckoutDate, machineName, AgencyId, ClinicID, BlockSize, Threshold, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetOneChangedDataTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOneChangedDataTableAsync(ByVal WicObjectID As String, ByVal lastCheckoutDate As Date, ByVal machineName As String, ByVal AgencyId As String, ByVal ClinicID As String, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal endDate As Date)
            Me.GetOneChangedDataTableAsync(WicObjectID, lastCheckoutDate, machineName, AgencyId, ClinicID, BlockSize, Threshold, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetOneChangedDataTableAsync(ByVal WicObjectID As String, ByVal lastCheckoutDate As Date, ByVal machineName As String, ByVal AgencyId As String, ByVal ClinicID As String, ByVal BlockSize As Integer, ByVal Threshold As Integer, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetOneChangedDataTableOperationCompleted Is Nothing) Then
                Me.GetOneChangedDataTableOperationCompleted = AddressOf Me.OnGetOneChangedDataTableOperationCompleted
            End If
            ' userState goes to InvokeAsync apart from the argument array and is never serialized;
            ' it only identifies the call locally.
            Me.InvokeAsync("GetOneChangedDataTable", New Object() {WicObjectID, lastCheckoutDate, machineName, AgencyId, ClinicID, BlockSize, Threshold, endDate}, Me.GetOneChangedDataTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOneChangedDataTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOneChangedDataTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOneChangedDataTableCompleted(Me, New GetOneChangedDataTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ServiceSites is sent as one string. The proxy does no splitting or validation of any
        ''' list it may contain.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/ProcessChangedData", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ProcessChangedData(ByVal XML As String, ByVal ServiceSites As String) As String
            ' XML travels as a string element, so its markup is escaped on the wire rather than
            ' embedded as XML nodes.
            Dim results() As Object = Me.Invoke("ProcessChangedData", New Object() {XML, ServiceSites})
            ' The reply is a plain string, so any structure inside it must be parsed by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProcessChangedData(ByVal XML As String, ByVal ServiceSites As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessChangedData", New Object() {XML, ServiceSites}, callback, asyncState)
        End Function
        
        Public Function EndProcessChangedData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcessChangedDataAsync(ByVal XML As String, ByVal ServiceSites As String)
            Me.ProcessChangedDataAsync(XML, ServiceSites, Nothing)
        End Sub
        
        Public Overloads Sub ProcessChangedDataAsync(ByVal XML As String, ByVal ServiceSites As String, ByVal userState As Object)
            If (Me.ProcessChangedDataOperationCompleted Is Nothing) Then
                Me.ProcessChangedDataOperationCompleted = AddressOf Me.OnProcessChangedDataOperationCompleted
            End If
            Me.InvokeAsync("ProcessChangedData", New Object() {XML, ServiceSites}, Me.ProcessChangedDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessChangedDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcessChangedDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessChangedDataCompleted(Me, New ProcessChangedDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' clinicStatus is a CheckoutStatusEnumType value. It is written through XmlSerializer's
        ''' enum mapping, the same way SyncDirection is in GetChangedData.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/SetClinicStatus", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetClinicStatus(ByVal userName As String, ByVal locations As String, ByVal clinicStatus As CheckoutStatusEnumType) As String
            Dim results() As Object = Me.Invoke("SetClinicStatus", New Object() {userName, locations, clinicStatus})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSetClinicStatus(ByVal userName As String, ByVal locations As String, ByVal clinicStatus As CheckoutStatusEnumType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetClinicStatus", New Object() {userName, locations, clinicStatus}, callback, asyncState)
        End Function
        
        Public Function EndSetClinicStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetClinicStatusAsync(ByVal userName As String, ByVal locations As String, ByVal clinicStatus As CheckoutStatusEnumType)
            Me.SetClinicStatusAsync(userName, locations, clinicStatus, Nothing)
        End Sub
        
        Public Overloads Sub SetClinicStatusAsync(ByVal userName As String, ByVal locations As String, ByVal clinicStatus As CheckoutStatusEnumType, ByVal userState As Object)
            If (Me.SetClinicStatusOperationCompleted Is Nothing) Then
                Me.SetClinicStatusOperationCompleted = AddressOf Me.OnSetClinicStatusOperationCompleted
            End If
            Me.InvokeAsync("SetClinicStatus", New Object() {userName, locations, clinicStatus}, Me.SetClinicStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetClinicStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetClinicStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetClinicStatusCompleted(Me, New SetClinicStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All fourteen values, including the dates and versions, are strings. Formats such as
        ''' those of CheckOutDate and CreateDtTm are whatever the caller supplies; the proxy
        ''' converts nothing.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/SaveDSHistory", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveDSHistory(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal CheckOutDate As String, ByVal CheckInDate As String, ByVal UserId As String, ByVal MachineId As String, ByVal DatabaseVersion As String, ByVal SoftwareVersion As String, ByVal WebServicesUrl As String, ByVal CreateUser As String, ByVal CreateDtTm As String, ByVal ModifyUser As String, ByVal ModifyDtTm As String)
            ' Invoke's results are ignored. Success is signalled only by the absence of an
            ' exception.
            Me.Invoke("SaveDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, CheckOutDate, CheckInDate, UserId, MachineId, DatabaseVersion, SoftwareVersion, WebServicesUrl, CreateUser, CreateDtTm, ModifyUser, ModifyDtTm})
        End Sub
        
        ''' <summary>
        ''' Returns an IAsyncResult even though the operation yields no value. EndSaveDSHistory must
        ''' still be called to find out whether the call failed.
        ''' </summary>
        Public Function BeginSaveDSHistory(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal CheckOutDate As String, ByVal CheckInDate As String, ByVal UserId As String, ByVal MachineId As String, ByVal DatabaseVersion As String, ByVal SoftwareVersion As String, ByVal WebServicesUrl As String, ByVal CreateUser As String, ByVal CreateDtTm As String, ByVal ModifyUser As String, ByVal ModifyDtTm As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, CheckOutDate, CheckInDate, UserId, MachineId, DatabaseVersion, SoftwareVersion, WebServicesUrl, CreateUser, CreateDtTm, ModifyUser, ModifyDtTm}, callback, asyncState)
        End Function
        
        Public Sub EndSaveDSHistory(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke's return array is discarded. The call matters only because it rethrows a
            ' server fault or transport error.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SaveDSHistoryAsync(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal CheckOutDate As String, ByVal CheckInDate As String, ByVal UserId As String, ByVal MachineId As String, ByVal DatabaseVersion As String, ByVal SoftwareVersion As String, ByVal WebServicesUrl As String, ByVal CreateUser As String, ByVal CreateDtTm As String, ByVal ModifyUser As String, ByVal ModifyDtTm As String)
            Me.SaveDSHistoryAsync(AgencyId, ServiceSiteId, EventType, CheckOutDate, CheckInDate, UserId, MachineId, DatabaseVersion, SoftwareVersion, WebServicesUrl, CreateUser, CreateDtTm, ModifyUser, ModifyDtTm, Nothing)
        End Sub
        
        Public Overloads Sub SaveDSHistoryAsync(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal CheckOutDate As String, ByVal CheckInDate As String, ByVal UserId As String, ByVal MachineId As String, ByVal DatabaseVersion As String, ByVal SoftwareVersion As String, ByVal WebServicesUrl As String, ByVal CreateUser As String, ByVal CreateDtTm As String, ByVal ModifyUser As String, ByVal ModifyDtTm As String, ByVal userState As Object)
            If (Me.SaveDSHistoryOperationCompleted Is Nothing) Then
                Me.SaveDSHistoryOperationCompleted = AddressOf Me.OnSaveDSHistoryOperationCompleted
            End If
            Me.InvokeAsync("SaveDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, CheckOutDate, CheckInDate, UserId, MachineId, DatabaseVersion, SoftwareVersion, WebServicesUrl, CreateUser, CreateDtTm, ModifyUser, ModifyDtTm}, Me.SaveDSHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDSHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDSHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SaveDSHistory returns nothing, so its event carries plain
                ' AsyncCompletedEventArgs with only Error, Cancelled and UserState. Handlers must
                ' check Error, because nothing else signals failure.
                RaiseEvent SaveDSHistoryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four of the keys that SaveDSHistory also sends (AgencyId, ServiceSiteId,
        ''' EventType, MachineId). The history comes back as a string, whereas GetAllDSHistory
        ''' returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetDSHistory", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDSHistory(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal MachineId As String) As String
            Dim results() As Object = Me.Invoke("GetDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, MachineId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDSHistory(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndGetDSHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDSHistoryAsync(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal MachineId As String)
            Me.GetDSHistoryAsync(AgencyId, ServiceSiteId, EventType, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub GetDSHistoryAsync(ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal EventType As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.GetDSHistoryOperationCompleted Is Nothing) Then
                Me.GetDSHistoryOperationCompleted = AddressOf Me.OnGetDSHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetDSHistory", New Object() {AgencyId, ServiceSiteId, EventType, MachineId}, Me.GetDSHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDSHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDSHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDSHistoryCompleted(Me, New GetDSHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here whose synchronous and End forms return a DataSet, not a scalar
        ''' or a string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetAllDSHistory", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDSHistory(ByVal AgencyId As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetAllDSHistory", New Object() {AgencyId})
            ' The DataSet is rebuilt from the schema and diffgram in the response. If the server
            ' changes its table layout, the shape changes here without any compile error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAllDSHistory(ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllDSHistory", New Object() {AgencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetAllDSHistory(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Each call yields a new DataSet. Edits made to it stay local, because no method here
            ' sends a DataSet back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllDSHistoryAsync(ByVal AgencyId As String)
            Me.GetAllDSHistoryAsync(AgencyId, Nothing)
        End Sub
        
        Public Overloads Sub GetAllDSHistoryAsync(ByVal AgencyId As String, ByVal userState As Object)
            If (Me.GetAllDSHistoryOperationCompleted Is Nothing) Then
                Me.GetAllDSHistoryOperationCompleted = AddressOf Me.OnGetAllDSHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetAllDSHistory", New Object() {AgencyId}, Me.GetAllDSHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDSHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDSHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDSHistoryCompleted(Me, New GetAllDSHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TransferDirection is a String, unlike GetChangedData's Direction enum, so the proxy
        ''' places no limit on its values.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetMembersTransfered", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMembersTransfered(ByVal selectedLocations As String, ByVal TransferDirection As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Nothing here checks that startDate precedes endDate, so an inverted range is sent as
            ' given.
            Dim results() As Object = Me.Invoke("GetMembersTransfered", New Object() {selectedLocations, TransferDirection, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMembersTransfered(ByVal selectedLocations As String, ByVal TransferDirection As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMembersTransfered", New Object() {selectedLocations, TransferDirection, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetMembersTransfered(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMembersTransferedAsync(ByVal selectedLocations As String, ByVal TransferDirection As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetMembersTransferedAsync(selectedLocations, TransferDirection, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetMembersTransferedAsync(ByVal selectedLocations As String, ByVal TransferDirection As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetMembersTransferedOperationCompleted Is Nothing) Then
                Me.GetMembersTransferedOperationCompleted = AddressOf Me.OnGetMembersTransferedOperationCompleted
            End If
            Me.InvokeAsync("GetMembersTransfered", New Object() {selectedLocations, TransferDirection, startDate, endDate}, Me.GetMembersTransferedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMembersTransferedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMembersTransferedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMembersTransferedCompleted(Me, New GetMembersTransferedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' priorityStr is free text. The proxy does not map it to any priority type, so any value
        ''' reaches the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/LogMessages", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LogMessages(ByVal message As String, ByVal priorityStr As String) As String
            Dim results() As Object = Me.Invoke("LogMessages", New Object() {message, priorityStr})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLogMessages(ByVal message As String, ByVal priorityStr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogMessages", New Object() {message, priorityStr}, callback, asyncState)
        End Function
        
        Public Function EndLogMessages(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LogMessagesAsync(ByVal message As String, ByVal priorityStr As String)
            Me.LogMessagesAsync(message, priorityStr, Nothing)
        End Sub
        
        Public Overloads Sub LogMessagesAsync(ByVal message As String, ByVal priorityStr As String, ByVal userState As Object)
            If (Me.LogMessagesOperationCompleted Is Nothing) Then
                Me.LogMessagesOperationCompleted = AddressOf Me.OnLogMessagesOperationCompleted
            End If
            ' Returns before the message is delivered. A failure shows up only as Error in the
            ' LogMessagesCompleted event.
            Me.InvokeAsync("LogMessages", New Object() {message, priorityStr}, Me.LogMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogMessagesCompleted(Me, New LogMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, like IsConnected, so every call sends the same request: an empty
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DataSyncServices/GetSyncTables", RequestNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DataSyncServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetSyncTables() As String
            Dim results() As Object = Me.Invoke("GetSyncTables", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyncTables(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyncTables", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSyncTables(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyncTablesAsync()
            Me.GetSyncTablesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetSyncTablesAsync(ByVal userState As Object)
            If (Me.GetSyncTablesOperationCompleted Is Nothing) Then
                Me.GetSyncTablesOperationCompleted = AddressOf Me.OnGetSyncTablesOperationCompleted
            End If
            Me.InvokeAsync("GetSyncTables", New Object(-1) {}, Me.GetSyncTablesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSyncTablesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyncTablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyncTablesCompleted(Me, New GetSyncTablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels only an outstanding *Async call started with this userState; synchronous
        ''' and Begin/End calls are not affected. The cancelled call still raises its Completed
        ''' event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Callers holding the proxy as the base type reach this same base method. Unlike Url,
            ' shadowing here changes no behaviour.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string return False before parsing, because New Uri would
            ' throw on them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException. The
            ' exception propagates to whichever setter or constructor asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host gives False, including an IP address such as 127.0.0.1.
            Return false
        End Function
    End Class
    
End Namespace
