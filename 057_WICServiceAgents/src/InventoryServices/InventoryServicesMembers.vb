' Wraps the inventory web service's calls for the agents and forms: synchronous methods that block
' until the reply arrives, one asynchronous report call with its completion callback, and a URL
' test. Each synchronous method passes its own name and its arguments, in declared order, to the
' base Invoke, which sends the SOAP request and returns the reply values; the first of those is
' the method's String result. The asynchronous call binds its callback field on first use and
' starts InvokeAsync. When the call ends, the callback turns the base class's completion arguments
' into the GetBFInventoryConsignedReportListItemsCompleted event.
Option Strict Off
Option Explicit On

Namespace InventoryServices

    ''' <summary>
    ''' The members of the InventoryServices proxy that its pieces call, or that
    ''' InventoryServicesAgent and the inventory forms call, and that none of the pieces declares.
    ''' </summary>
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Saves an inventory location machine sent as Translator XML and returns the saved one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryLocationMachine", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryLocationMachine(ByVal inventoryLocationMachine As String) As String
            ' Invoke looks this method up by the name given, so the string must match the method's
            ' name exactly. The attribute above supplies the SOAP action and namespaces, and the
            ' one-element array carries the XML text as the single wrapped request parameter.
            Dim results() As Object = Me.Invoke("SaveInventoryLocationMachine", New Object() {inventoryLocationMachine})
            ' The reply's first value is the web method's return value. A SOAP fault surfaces as
            ' an exception from Invoke, so this line runs only when the call succeeded.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same pattern as the save: the id is boxed into the argument array and sent as the
        ''' wrapped request's one element, and the reply string is handed back without being read
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteInventory", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteInventory(ByVal inventoryId As Integer) As String
            Dim results() As Object = Me.Invoke("DeleteInventory", New Object() {inventoryId})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteInventoryItem", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteInventoryItem(ByVal inventoryItemId As Integer) As String
            Dim results() As Object = Me.Invoke("DeleteInventoryItem", New Object() {inventoryItemId})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/DeleteInventoryLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteInventoryLocation(ByVal inventoryLocationId As Integer) As String
            Dim results() As Object = Me.Invoke("DeleteInventoryLocation", New Object() {inventoryLocationId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' A call with no parameters, so the request body carries only the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetAllBFInventoryListItems", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllBFInventoryListItems() As String
            ' New Object(-1) {} is a zero-length array, an empty argument list for a web method
            ' that takes none.
            Dim results() As Object = Me.Invoke("GetAllBFInventoryListItems", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/HasInventoryActivity", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function HasInventoryActivity(ByVal inventoryItemId As Integer) As String
            ' The answer comes back as a String, not a Boolean, so callers must read it as text.
            Dim results() As Object = Me.Invoke("HasInventoryActivity", New Object() {inventoryItemId})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/IsInventoryLocationAllocated", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsInventoryLocationAllocated(ByVal inventoryLocationId As Integer) As String
            Dim results() As Object = Me.Invoke("IsInventoryLocationAllocated", New Object() {inventoryLocationId})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/IsOrderPackageConfigurationExists", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsOrderPackageConfigurationExists(ByVal productId As Integer, ByVal packageCode As String) As String
            ' Invoke pairs array positions with this method's parameters, so productId must stay
            ' first and packageCode second; swapping them would send each value under the other's
            ' parameter name.
            Dim results() As Object = Me.Invoke("IsOrderPackageConfigurationExists", New Object() {productId, packageCode})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/SaveInventoryLocation", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryLocation(ByVal inventoryLocationXml As String) As String
            ' The XML is passed on as given, with no check here; an empty or Nothing string goes
            ' to the service unchanged.
            Dim results() As Object = Me.Invoke("SaveInventoryLocation", New Object() {inventoryLocationXml})
            Return CType(results(0), String)
        End Function
        ''' <summary>
        ''' Starts the consigned-report request without blocking. userState comes back unchanged in
        ''' the completed event so a caller can tell calls apart. The base class refuses a second
        ''' call started with the same userState while the first is still pending.
        ''' </summary>
        Public Overloads Sub GetBFInventoryConsignedReportListItemsAsync(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The callback field is filled on first use and then kept, so every later call reuses
            ' the same delegate.
            If (Me.GetBFInventoryConsignedReportListItemsOperationCompleted Is Nothing) Then
                Me.GetBFInventoryConsignedReportListItemsOperationCompleted = AddressOf Me.OnGetBFInventoryConsignedReportListItemsOperationCompleted
            End If
            ' The four arguments follow the order of the web method's parameters. The base class
            ' captures the calling thread's synchronization context and posts the callback through
            ' it, so a call started on a form's UI thread completes on that thread.
            Me.InvokeAsync("GetBFInventoryConsignedReportListItems", New Object() {clinicArray, productArray, fromDate, toDate}, Me.GetBFInventoryConsignedReportListItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once the request ends, whether it succeeded, failed or was cancelled; arg is the
        ''' base class's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetBFInventoryConsignedReportListItemsOperationCompleted(ByVal arg As Object)
            ' The ...CompletedEvent name is the event's hidden backing delegate, which is Nothing
            ' when no handler is attached. In that case the result is simply dropped.
            If (Not (Me.GetBFInventoryConsignedReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go into the event's own arguments. On
                ' failure Error is set, so handlers must check it before they use the results.
                RaiseEvent GetBFInventoryConsignedReportListItemsCompleted(Me, New GetBFInventoryConsignedReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' True for a localhost address on a port of 1024 or above (a local development server),
        ''' where the proxy uses the default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL, or the String.Empty reference itself, returns False before a Uri is
            ' built.
            If ((url Is Nothing) OrElse (url Is String.Empty)) Then
                Return False
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' is not caught here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024) AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function

    End Class

End Namespace
