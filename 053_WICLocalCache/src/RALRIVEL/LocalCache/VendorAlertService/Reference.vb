' Client-side SOAP proxy through which the local cache calls a remote vendor alert web service. It
' reads alert, overdue-alert, alert-type and vendor data as DataSets, and it adds, edits, removes
' and refreshes alerts. Each operation comes in three forms over the SoapHttpClientProtocol base:
' a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based XxxAsync call through InvokeAsync. The XxxAsync form routes completion through a
' private callback into a public Completed event that carries a typed event-args class. The
' constructor reads the endpoint URL from application settings, and the Url and
' UseDefaultCredentials properties share one flag so that default credentials turned on for a
' local endpoint are turned off again when the URL moves to a non-local host.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.VendorAlertService
    
    ''' <summary>
    ''' Proxy for the vendor alert SOAP binding. Every public operation names its server method by a
    ''' string that must match the SoapDocumentMethod action, and it passes its arguments as an
    ''' Object array in declared parameter order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="VendorAlertServiceSoap", [Namespace]:="http://Localhost/Ralrivel.Services/VendorAlertService")>  _
    Public Class VendorAlertService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks for the event-based calls, one per operation. Each stays Nothing
        ''' until the first XxxAsync call for that operation, which binds it to the matching
        ''' OnXxxOperationCompleted handler; later calls reuse the same delegate.
        ''' </summary>
        Private GetAlertDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOverdueAlertDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAlertTypeDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVendorDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EditAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RefreshCorporateAlertsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials have been chosen by a caller, or whenever the initial URL was not
        ''' local. While it is False, the Url setter may clear default credentials that the
        ''' constructor turned on for a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings. If that endpoint is local, the constructor
        ''' turns default credentials on but records them as not explicitly set, so a later move to
        ''' a remote URL can undo them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below. During construction the
            ' base Url is still empty, so the local check on the old URL returns False and no
            ' credential reset can happen here.
            Me.Url = Global.WIC.LocalCache.My.MySettings.Default.Ralrivel_LocalCache_VendorAlertService_VendorAlertService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials setter, which marks the
                ' flag True, so the next line must run after it to put the flag back to False.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credentials are treated as explicitly chosen, so
                ' later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also withdraw automatically enabled
        ''' default credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three conditions hold: the old URL is
                ' local, nobody set credentials explicitly, and the new URL is not local. For
                ' example, if the setting gives localhost on port 8080 and a caller then points
                ' the proxy at a remote host, the credentials are switched off before the new URL
                ' is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used here so that this automatic change does not set the explicit
                    ' flag.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any caller assignment, True or False, is recorded as
        ''' explicit and protects the choice from the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once per completed XxxAsync call, on the context captured by InvokeAsync. A
        ''' handler attached after a call starts still receives that call's completion, because
        ''' subscribers are checked only when the call finishes.
        ''' </summary>
        Public Event GetAlertDataCompleted As GetAlertDataCompletedEventHandler
        
        Public Event GetOverdueAlertDataCompleted As GetOverdueAlertDataCompletedEventHandler
        
        Public Event GetAlertTypeDataCompleted As GetAlertTypeDataCompletedEventHandler
        
        Public Event GetVendorDataCompleted As GetVendorDataCompletedEventHandler
        
        Public Event AddAlertCompleted As AddAlertCompletedEventHandler
        
        Public Event EditAlertCompleted As EditAlertCompletedEventHandler
        
        Public Event RemoveAlertCompleted As RemoveAlertCompletedEventHandler
        
        Public Event RefreshCorporateAlertsCompleted As RefreshCorporateAlertsCompletedEventHandler
        
        ''' <summary>
        ''' Synchronous call that blocks until the server replies. The reply's first value is the
        ''' returned DataSet, and SOAP faults and transport errors are thrown to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/GetAlertData", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAlertData(ByVal vendorID As String) As System.Data.DataSet
            ' The one-element array carries vendorID as the only request parameter. The array
            ' returned by Invoke holds the response values, with the method's return value at
            ' index 0.
            Dim results() As Object = Me.Invoke("GetAlertData", New Object() {vendorID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The IAsyncResult returned here must be passed to
        ''' EndGetAlertData, which yields the DataSet or rethrows any failure.
        ''' </summary>
        Public Function BeginGetAlertData(ByVal vendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAlertData", New Object() {vendorID}, callback, asyncState)
        End Function
        
        Public Function EndGetAlertData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the call has not yet finished, then returns the same response
            ' array shape as Invoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload with no user state. Passing Nothing means this call cannot be singled out in
        ''' CancelAsync or in the Completed handler by its state object.
        ''' </summary>
        Public Overloads Sub GetAlertDataAsync(ByVal vendorID As String)
            Me.GetAlertDataAsync(vendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The result arrives through GetAlertDataCompleted instead of a return
        ''' value, and exceptions arrive in the event args instead of being thrown here.
        ''' </summary>
        Public Overloads Sub GetAlertDataAsync(ByVal vendorID As String, ByVal userState As Object)
            If (Me.GetAlertDataOperationCompleted Is Nothing) Then
                Me.GetAlertDataOperationCompleted = AddressOf Me.OnGetAlertDataOperationCompleted
            End If
            Me.InvokeAsync("GetAlertData", New Object() {vendorID}, Me.GetAlertDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAlertDataOperationCompleted(ByVal arg As Object)
            ' Tests VB's hidden backing field for the event, so no event-args object is built when
            ' no handler is attached.
            If (Not (Me.GetAlertDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied from the framework args. The Results
                ' array is kept unread, so a failed call only throws when a handler reads Result.
                RaiseEvent GetAlertDataCompleted(Me, New GetAlertDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns overdue alerts for a vendor, optionally narrowed by alert type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/GetOverdueAlertData", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOverdueAlertData(ByVal vendorID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal venderAlertTypeID As System.Nullable(Of Integer)) As System.Data.DataSet
            ' Parameter order in this array must stay vendorID then venderAlertTypeID to match the
            ' server method's signature.
            Dim results() As Object = Me.Invoke("GetOverdueAlertData", New Object() {vendorID, venderAlertTypeID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetOverdueAlertData(ByVal vendorID As String, ByVal venderAlertTypeID As System.Nullable(Of Integer), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOverdueAlertData", New Object() {vendorID, venderAlertTypeID}, callback, asyncState)
        End Function
        
        Public Function EndGetOverdueAlertData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetOverdueAlertDataAsync(ByVal vendorID As String, ByVal venderAlertTypeID As System.Nullable(Of Integer))
            Me.GetOverdueAlertDataAsync(vendorID, venderAlertTypeID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback binding as the other XxxAsync methods. Completion is reported through
        ''' GetOverdueAlertDataCompleted.
        ''' </summary>
        Public Overloads Sub GetOverdueAlertDataAsync(ByVal vendorID As String, ByVal venderAlertTypeID As System.Nullable(Of Integer), ByVal userState As Object)
            If (Me.GetOverdueAlertDataOperationCompleted Is Nothing) Then
                Me.GetOverdueAlertDataOperationCompleted = AddressOf Me.OnGetOverdueAlertDataOperationCompleted
            End If
            Me.InvokeAsync("GetOverdueAlertData", New Object() {vendorID, venderAlertTypeID}, Me.GetOverdueAlertDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOverdueAlertDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOverdueAlertDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOverdueAlertDataCompleted(Me, New GetOverdueAlertDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning the alert type list as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/GetAlertTypeData", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAlertTypeData() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array, which sends a request with no parameters.
            Dim results() As Object = Me.Invoke("GetAlertTypeData", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAlertTypeData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAlertTypeData", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAlertTypeData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAlertTypeDataAsync()
            Me.GetAlertTypeDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through GetAlertTypeDataCompleted, whose Result is read from
        ''' index 0 of the response.
        ''' </summary>
        Public Overloads Sub GetAlertTypeDataAsync(ByVal userState As Object)
            If (Me.GetAlertTypeDataOperationCompleted Is Nothing) Then
                Me.GetAlertTypeDataOperationCompleted = AddressOf Me.OnGetAlertTypeDataOperationCompleted
            End If
            Me.InvokeAsync("GetAlertTypeData", New Object(-1) {}, Me.GetAlertTypeDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAlertTypeDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAlertTypeDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAlertTypeDataCompleted(Me, New GetAlertTypeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning the vendor list as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/GetVendorData", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorData() As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetVendorData", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetVendorData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorData", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetVendorDataAsync()
            Me.GetVendorDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through GetVendorDataCompleted.
        ''' </summary>
        Public Overloads Sub GetVendorDataAsync(ByVal userState As Object)
            If (Me.GetVendorDataOperationCompleted Is Nothing) Then
                Me.GetVendorDataOperationCompleted = AddressOf Me.OnGetVendorDataOperationCompleted
            End If
            Me.InvokeAsync("GetVendorData", New Object(-1) {}, Me.GetVendorDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorDataCompleted(Me, New GetVendorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one alert serialized as an XML string and returns the Integer the server sends
        ''' back, taken from index 0 of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/AddAlert", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddAlert(ByVal alertXml As String) As Integer
            Dim results() As Object = Me.Invoke("AddAlert", New Object() {alertXml})
            ' The response value is converted with CType. If the value is not numeric, this
            ' conversion throws instead of returning a default.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginAddAlert(ByVal alertXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddAlert", New Object() {alertXml}, callback, asyncState)
        End Function
        
        Public Function EndAddAlert(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddAlertAsync(ByVal alertXml As String)
            Me.AddAlertAsync(alertXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through AddAlertCompleted, whose Result is the server's Integer.
        ''' </summary>
        Public Overloads Sub AddAlertAsync(ByVal alertXml As String, ByVal userState As Object)
            If (Me.AddAlertOperationCompleted Is Nothing) Then
                Me.AddAlertOperationCompleted = AddressOf Me.OnAddAlertOperationCompleted
            End If
            Me.InvokeAsync("AddAlert", New Object() {alertXml}, Me.AddAlertOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddAlertCompleted(Me, New AddAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation with two parameters: the alert XML and a Boolean that the server receives
        ''' as selectedVendorOnly. Success means no exception was thrown.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/EditAlert", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EditAlert(ByVal alertXml As String, ByVal selectedVendorOnly As Boolean)
            ' The response array is discarded because the server method returns nothing.
            Me.Invoke("EditAlert", New Object() {alertXml, selectedVendorOnly})
        End Sub
        
        Public Function BeginEditAlert(ByVal alertXml As String, ByVal selectedVendorOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EditAlert", New Object() {alertXml, selectedVendorOnly}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called to finish the call begun by BeginEditAlert, because that is where a
        ''' server fault surfaces.
        ''' </summary>
        Public Sub EndEditAlert(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub EditAlertAsync(ByVal alertXml As String, ByVal selectedVendorOnly As Boolean)
            Me.EditAlertAsync(alertXml, selectedVendorOnly, Nothing)
        End Sub
        
        Public Overloads Sub EditAlertAsync(ByVal alertXml As String, ByVal selectedVendorOnly As Boolean, ByVal userState As Object)
            If (Me.EditAlertOperationCompleted Is Nothing) Then
                Me.EditAlertOperationCompleted = AddressOf Me.OnEditAlertOperationCompleted
            End If
            Me.InvokeAsync("EditAlert", New Object() {alertXml, selectedVendorOnly}, Me.EditAlertOperationCompleted, userState)
        End Sub
        
        Private Sub OnEditAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.EditAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs is used because there is no result to carry.
                ' Handlers should inspect Error and Cancelled to learn whether the edit succeeded.
                RaiseEvent EditAlertCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Void operation that sends the alert XML to be removed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/RemoveAlert", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RemoveAlert(ByVal alertXml As String)
            Me.Invoke("RemoveAlert", New Object() {alertXml})
        End Sub
        
        Public Function BeginRemoveAlert(ByVal alertXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RemoveAlert", New Object() {alertXml}, callback, asyncState)
        End Function
        
        Public Sub EndRemoveAlert(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub RemoveAlertAsync(ByVal alertXml As String)
            Me.RemoveAlertAsync(alertXml, Nothing)
        End Sub
        
        Public Overloads Sub RemoveAlertAsync(ByVal alertXml As String, ByVal userState As Object)
            If (Me.RemoveAlertOperationCompleted Is Nothing) Then
                Me.RemoveAlertOperationCompleted = AddressOf Me.OnRemoveAlertOperationCompleted
            End If
            Me.InvokeAsync("RemoveAlert", New Object() {alertXml}, Me.RemoveAlertOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with EditAlert, only the error, cancellation and user state reach the
                ' handler.
                RaiseEvent RemoveAlertCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless, void request. Its effect is whatever the server does on this action, and
        ''' the client sees only success or an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Ralrivel.Services/VendorAlertService/RefreshCorporateAlerts", RequestNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", ResponseNamespace:="http://Localhost/Ralrivel.Services/VendorAlertService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RefreshCorporateAlerts()
            Me.Invoke("RefreshCorporateAlerts", New Object(-1) {})
        End Sub
        
        Public Function BeginRefreshCorporateAlerts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RefreshCorporateAlerts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Sub EndRefreshCorporateAlerts(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub RefreshCorporateAlertsAsync()
            Me.RefreshCorporateAlertsAsync(Nothing)
        End Sub
        
        Public Overloads Sub RefreshCorporateAlertsAsync(ByVal userState As Object)
            If (Me.RefreshCorporateAlertsOperationCompleted Is Nothing) Then
                Me.RefreshCorporateAlertsOperationCompleted = AddressOf Me.OnRefreshCorporateAlertsOperationCompleted
            End If
            Me.InvokeAsync("RefreshCorporateAlerts", New Object(-1) {}, Me.RefreshCorporateAlertsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshCorporateAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.RefreshCorporateAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries no result. A failure shows only in the event args' Error.
                RaiseEvent RefreshCorporateAlertsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending XxxAsync call started with the
        ''' same userState. The cancelled call's Completed event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local. The host must be localhost, compared
        ''' case-insensitively, and the port must be 1024 or higher. For example, localhost on 8080
        ''' returns True, while localhost on 80 and any other host on 8080 return False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL returns False before any System.Uri is built, so the constructor and Url
            ' setter can call this on an unset base Url.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL string makes the System.Uri constructor throw, which
            ' stops the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme default, so a URL with no port under http
            ' gives 80 and is not treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Event data for GetAlertDataCompleted. It holds the raw response array and exposes the
    ''' returned DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAlertDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response values as produced by InvokeAsync, with the return value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion handlers, can
        ''' create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before the result is read: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Handlers
                ' should check Error and Cancelled first if they want no exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for GetOverdueAlertDataCompleted. Result guards against failure and cancellation
    ''' the same way before returning the DataSet at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOverdueAlertDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for GetAlertTypeDataCompleted, with the same guarded access to the returned
    ''' DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAlertTypeDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for GetVendorDataCompleted, with the same guarded access to the returned DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVendorDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for AddAlertCompleted. It exposes the server's Integer reply instead of a
    ''' DataSet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddAlertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' RaiseExceptionIfNecessary runs first, so a failed or cancelled add throws here
                ' instead of yielding a number.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signatures for the Completed events. Each query operation and AddAlert has its own
    ''' typed args class carrying a Result property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub GetAlertDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAlertDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub GetOverdueAlertDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverdueAlertDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub GetAlertTypeDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAlertTypeDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub GetVendorDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub AddAlertCompletedEventHandler(ByVal sender As Object, ByVal e As AddAlertCompletedEventArgs)
    
    ''' <summary>
    ''' The three void operations share the framework's plain AsyncCompletedEventArgs, because they
    ''' have no result to return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub EditAlertCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub RemoveAlertCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub RefreshCorporateAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
