' Client-side SOAP proxy calls to a remote web service. The operations are named for
' stored-procedure data sets, table and field lists, report data and definitions, ZIP, county and
' city lookups, reference dictionary items and categories, agency info, and two saves. Each
' operation comes in three forms that share the inherited protocol plumbing: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based form
' through InvokeAsync. The event-based form hands completion to a private handler, which raises a
' typed Completed event. Every form passes the operation name and an Object array of arguments in
' declared order, and reads its String result from index 0 of the returned array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SystemServices
    
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action, request and response namespaces, literal use and wrapped style set here
        ''' fix the shape of the XML envelope. The base class finds this method and its attributes
        ''' from the name string passed to Invoke, BeginInvoke and InvokeAsync, so the Begin and
        ''' Async forms use these same settings, including CompressionSoapExtensionAttribute.
        ''' Renaming the method without changing those strings, or the reverse, breaks all three
        ''' forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetSprocDataSet", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSprocDataSet(ByVal sprocName As String, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal sqlParms()() As String) As String
            ' Invoke serializes the array positionally, so its order must match this method's
            ' parameters. For sqlParms = {{"@id", "5"}}, the outer array holds one inner string
            ' array. That inner array is written as an element named ArrayOfString, set by the
            ' first XmlArrayItem attribute, and its two strings use the default item name for
            ' nesting level 1.
            Dim results() As Object = Me.Invoke("GetSprocDataSet", New Object() {sprocName, sqlParms})
            ' With no ByRef parameters, the result array carries only the return value, at index
            ' 0. A SOAP fault is thrown from Invoke before this line runs.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking the caller. The callback runs when the request
        ''' ends, and asyncState travels on the returned IAsyncResult, which must be passed to
        ''' EndGetSprocDataSet to get the string.
        ''' </summary>
        Public Function BeginGetSprocDataSet(ByVal sprocName As String, ByVal sqlParms()() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSprocDataSet", New Object() {sprocName, sqlParms}, callback, asyncState)
        End Function
        
        Public Function EndGetSprocDataSet(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error it raised, so
            ' failures appear here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed handler cannot tell this call apart from
        ''' other overlapping GetSprocDataSet calls by its state object.
        ''' </summary>
        Public Overloads Sub GetSprocDataSetAsync(ByVal sprocName As String, ByVal sqlParms()() As String)
            Me.GetSprocDataSetAsync(sprocName, sqlParms, Nothing)
        End Sub
        
        Public Overloads Sub GetSprocDataSetAsync(ByVal sprocName As String, ByVal sqlParms()() As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so later calls
            ' of this operation reuse the same callback instead of creating a new one each time.
            If (Me.GetSprocDataSetOperationCompleted Is Nothing) Then
                Me.GetSprocDataSetOperationCompleted = AddressOf Me.OnGetSprocDataSetOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the base class posts the stored
            ' delegate with an InvokeCompletedEventArgs through the synchronization context
            ' captured at this call, so in a UI application the event arrives on the calling
            ' thread.
            Me.InvokeAsync("GetSprocDataSet", New Object() {sprocName, sqlParms}, Me.GetSprocDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSprocDataSetOperationCompleted(ByVal arg As Object)
            ' GetSprocDataSetCompletedEvent is the hidden backing field of the
            ' GetSprocDataSetCompleted event and is Nothing while no handler is attached. In that
            ' case the outcome, including any error, is discarded silently.
            If (Not (Me.GetSprocDataSetCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because the callback is a general delegate,
                ' so it is cast back to the InvokeCompletedEventArgs that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' arguments, so a handler can check the outcome flags before reading the string,
                ' with this proxy as sender.
                RaiseEvent GetSprocDataSetCompleted(Me, New GetSprocDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as the other operations, keyed by the name GetTables. The name
        ''' strings in the three call forms below must keep matching this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetTables", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTables(ByVal keyValue As String) As String
            ' The single keyValue is the whole argument array. A fault from the service is thrown
            ' here, and the first result element is the returned string.
            Dim results() As Object = Me.Invoke("GetTables", New Object() {keyValue})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of GetTables. The caller owns the IAsyncResult and must hand it to
        ''' EndGetTables to collect the result or the error.
        ''' </summary>
        Public Function BeginGetTables(ByVal keyValue As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTables", New Object() {keyValue}, callback, asyncState)
        End Function
        
        Public Function EndGetTables(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any transport or SOAP error from the request and blocks until it completes
            ' if it has not yet done so.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without state; completion still reaches GetTablesCompleted, but with UserState
        ''' set to Nothing.
        ''' </summary>
        Public Overloads Sub GetTablesAsync(ByVal keyValue As String)
            Me.GetTablesAsync(keyValue, Nothing)
        End Sub
        
        Public Overloads Sub GetTablesAsync(ByVal keyValue As String, ByVal userState As Object)
            ' Lazy, one-time creation of the completion callback, shared by every later
            ' GetTablesAsync call on this proxy instance.
            If (Me.GetTablesOperationCompleted Is Nothing) Then
                Me.GetTablesOperationCompleted = AddressOf Me.OnGetTablesOperationCompleted
            End If
            ' The callback passed here is the field just ensured to be set. Passing Nothing
            ' instead would mean no completion notice for this call.
            Me.InvokeAsync("GetTables", New Object() {keyValue}, Me.GetTablesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTablesOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody subscribes to GetTablesCompleted, because the backing field
            ' is Nothing without handlers.
            If (Not (Me.GetTablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class completion data in GetTablesCompletedEventArgs. Cancelled
                ' is true when the call was stopped through CancelAsync with the same userState.
                RaiseEvent GetTablesCompleted(Me, New GetTablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetTableFields. The two parameters are sent as wrapped child
        ''' elements in declared order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetTableFields", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTableFields(ByVal keyValue As String, ByVal tableName As String) As String
            ' The argument order is keyValue, then tableName. Swapping them in this array would
            ' send each value under the other parameter's element.
            Dim results() As Object = Me.Invoke("GetTableFields", New Object() {keyValue, tableName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the same two arguments in the same order as the blocking call, plus the
        ''' standard callback and state pair.
        ''' </summary>
        Public Function BeginGetTableFields(ByVal keyValue As String, ByVal tableName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTableFields", New Object() {keyValue, tableName}, callback, asyncState)
        End Function
        
        Public Function EndGetTableFields(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetTableFields and returns index 0 as the string, throwing whatever
            ' error the request produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTableFieldsAsync(ByVal keyValue As String, ByVal tableName As String)
            ' Forwards to the three-argument overload with no user state.
            Me.GetTableFieldsAsync(keyValue, tableName, Nothing)
        End Sub
        
        Public Overloads Sub GetTableFieldsAsync(ByVal keyValue As String, ByVal tableName As String, ByVal userState As Object)
            ' Creates the GetTableFields completion callback once and stores it for reuse by later
            ' calls.
            If (Me.GetTableFieldsOperationCompleted Is Nothing) Then
                Me.GetTableFieldsOperationCompleted = AddressOf Me.OnGetTableFieldsOperationCompleted
            End If
            ' Fires the request and returns immediately. The result reaches subscribers only
            ' through GetTableFieldsCompleted.
            Me.InvokeAsync("GetTableFields", New Object() {keyValue, tableName}, Me.GetTableFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTableFieldsOperationCompleted(ByVal arg As Object)
            ' The event's backing field is checked so the handler raises GetTableFieldsCompleted
            ' only when at least one handler is attached.
            If (Not (Me.GetTableFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array along with the error, cancellation flag and
                ' caller's state to the typed event arguments.
                RaiseEvent GetTableFieldsCompleted(Me, New GetTableFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetReportData, which takes one string argument named
        ''' reportDefinitionXml.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetReportData", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReportData(ByVal reportDefinitionXml As String) As String
            ' The XML text is passed as a plain string value, so it is serialized as element
            ' content, not as nested XML nodes.
            Dim results() As Object = Me.Invoke("GetReportData", New Object() {reportDefinitionXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of GetReportData. The returned IAsyncResult must be passed to
        ''' EndGetReportData.
        ''' </summary>
        Public Function BeginGetReportData(ByVal reportDefinitionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReportData", New Object() {reportDefinitionXml}, callback, asyncState)
        End Function
        
        Public Function EndGetReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetReportData, surfaces any error, and returns the first result element as
            ' a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReportDataAsync(ByVal reportDefinitionXml As String)
            ' Forwards to the stateful overload with userState Nothing.
            Me.GetReportDataAsync(reportDefinitionXml, Nothing)
        End Sub
        
        Public Overloads Sub GetReportDataAsync(ByVal reportDefinitionXml As String, ByVal userState As Object)
            ' The GetReportData completion callback is set up once and reused on every later call.
            If (Me.GetReportDataOperationCompleted Is Nothing) Then
                Me.GetReportDataOperationCompleted = AddressOf Me.OnGetReportDataOperationCompleted
            End If
            ' Non-blocking request whose outcome is delivered through GetReportDataCompleted.
            Me.InvokeAsync("GetReportData", New Object() {reportDefinitionXml}, Me.GetReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportDataOperationCompleted(ByVal arg As Object)
            ' Without subscribers the backing field is Nothing, and the completed result is not
            ' observed anywhere.
            If (Not (Me.GetReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetReportDataCompletedEventArgs from the base-class data; Me becomes the
                ' event sender.
                RaiseEvent GetReportDataCompleted(Me, New GetReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetReportDefinition with two string parameters, columnInfoItems and
        ''' queryToExecute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetReportDefinition", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReportDefinition(ByVal columnInfoItems As String, ByVal queryToExecute As String) As String
            ' Arguments go in declared order, columnInfoItems first and queryToExecute second,
            ' matching the wrapped request elements.
            Dim results() As Object = Me.Invoke("GetReportDefinition", New Object() {columnInfoItems, queryToExecute})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form carrying the same ordered pair of arguments.
        ''' </summary>
        Public Function BeginGetReportDefinition(ByVal columnInfoItems As String, ByVal queryToExecute As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReportDefinition", New Object() {columnInfoItems, queryToExecute}, callback, asyncState)
        End Function
        
        Public Function EndGetReportDefinition(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the GetReportDefinition call and rethrows any failure before the string is read
            ' from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReportDefinitionAsync(ByVal columnInfoItems As String, ByVal queryToExecute As String)
            ' Forwards to the three-argument overload without user state.
            Me.GetReportDefinitionAsync(columnInfoItems, queryToExecute, Nothing)
        End Sub
        
        Public Overloads Sub GetReportDefinitionAsync(ByVal columnInfoItems As String, ByVal queryToExecute As String, ByVal userState As Object)
            ' Lazy creation of the GetReportDefinition completion callback, kept for later reuse.
            If (Me.GetReportDefinitionOperationCompleted Is Nothing) Then
                Me.GetReportDefinitionOperationCompleted = AddressOf Me.OnGetReportDefinitionOperationCompleted
            End If
            ' Starts the request and relies on the stored callback to raise the completion event.
            Me.InvokeAsync("GetReportDefinition", New Object() {columnInfoItems, queryToExecute}, Me.GetReportDefinitionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportDefinitionOperationCompleted(ByVal arg As Object)
            ' Checks the GetReportDefinitionCompleted backing field so the event is raised only
            ' when a handler exists.
            If (Not (Me.GetReportDefinitionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome into GetReportDefinitionCompletedEventArgs for subscribers.
                RaiseEvent GetReportDefinitionCompleted(Me, New GetReportDefinitionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetOnlyZipCodes, which has no parameters, so the wrapped request
        ''' element is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetOnlyZipCodes", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOnlyZipCodes() As String
            ' New Object(-1) {} has upper bound -1 and therefore length 0, matching the zero
            ' parameters. A non-empty array here would not match the method's signature.
            Dim results() As Object = Me.Invoke("GetOnlyZipCodes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOnlyZipCodes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used for the Begin form.
            Return Me.BeginInvoke("GetOnlyZipCodes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetOnlyZipCodes(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes GetOnlyZipCodes, rethrowing any error, and returns index 0 as the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOnlyZipCodesAsync()
            ' Forwards to the overload with userState Nothing.
            Me.GetOnlyZipCodesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetOnlyZipCodesAsync(ByVal userState As Object)
            ' The completion callback is created once per proxy instance for this operation.
            If (Me.GetOnlyZipCodesOperationCompleted Is Nothing) Then
                Me.GetOnlyZipCodesOperationCompleted = AddressOf Me.OnGetOnlyZipCodesOperationCompleted
            End If
            ' Zero-argument asynchronous call; the result arrives through
            ' GetOnlyZipCodesCompleted.
            Me.InvokeAsync("GetOnlyZipCodes", New Object(-1) {}, Me.GetOnlyZipCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnlyZipCodesOperationCompleted(ByVal arg As Object)
            ' No handlers means the backing field is Nothing and the completion is ignored.
            If (Not (Me.GetOnlyZipCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs results, error, cancellation and state into
                ' GetOnlyZipCodesCompletedEventArgs.
                RaiseEvent GetOnlyZipCodesCompleted(Me, New GetOnlyZipCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetAllCountyCityByZip, another operation that takes no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAllCountyCityByZip", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllCountyCityByZip() As String
            ' Empty argument array of length 0. The service's string reply is returned from index
            ' 0.
            Dim results() As Object = Me.Invoke("GetAllCountyCityByZip", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllCountyCityByZip(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same empty argument array.
            Return Me.BeginInvoke("GetAllCountyCityByZip", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllCountyCityByZip(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and returns the string, or throws the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllCountyCityByZipAsync()
            ' Forwards to the stateful overload with no user state.
            Me.GetAllCountyCityByZipAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllCountyCityByZipAsync(ByVal userState As Object)
            ' One-time setup of the completion callback for this operation.
            If (Me.GetAllCountyCityByZipOperationCompleted Is Nothing) Then
                Me.GetAllCountyCityByZipOperationCompleted = AddressOf Me.OnGetAllCountyCityByZipOperationCompleted
            End If
            ' Starts the parameterless request asynchronously.
            Me.InvokeAsync("GetAllCountyCityByZip", New Object(-1) {}, Me.GetAllCountyCityByZipOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllCountyCityByZipOperationCompleted(ByVal arg As Object)
            ' Raises nothing unless a handler is attached to GetAllCountyCityByZipCompleted.
            If (Not (Me.GetAllCountyCityByZipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in GetAllCountyCityByZipCompletedEventArgs.
                RaiseEvent GetAllCountyCityByZipCompleted(Me, New GetAllCountyCityByZipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetReferenceDictionaryItems, which has no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetReferenceDictionaryItems", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReferenceDictionaryItems() As String
            ' Sends an empty argument array and returns the first result element as a string.
            Dim results() As Object = Me.Invoke("GetReferenceDictionaryItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetReferenceDictionaryItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same empty argument array.
            Return Me.BeginInvoke("GetReferenceDictionaryItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetReferenceDictionaryItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error before reading index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReferenceDictionaryItemsAsync()
            ' Forwards with userState Nothing.
            Me.GetReferenceDictionaryItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetReferenceDictionaryItemsAsync(ByVal userState As Object)
            ' Stores the completion callback the first time this asynchronous form is used.
            If (Me.GetReferenceDictionaryItemsOperationCompleted Is Nothing) Then
                Me.GetReferenceDictionaryItemsOperationCompleted = AddressOf Me.OnGetReferenceDictionaryItemsOperationCompleted
            End If
            ' Result delivery happens only through GetReferenceDictionaryItemsCompleted.
            Me.InvokeAsync("GetReferenceDictionaryItems", New Object(-1) {}, Me.GetReferenceDictionaryItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferenceDictionaryItemsOperationCompleted(ByVal arg As Object)
            ' Uses the event's backing field to skip raising when there are no subscribers.
            If (Not (Me.GetReferenceDictionaryItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome into the typed event arguments with this proxy as sender.
                RaiseEvent GetReferenceDictionaryItemsCompleted(Me, New GetReferenceDictionaryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetReferenceDictionaryCategories, which has no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetReferenceDictionaryCategories", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReferenceDictionaryCategories() As String
            ' The empty argument array matches the parameterless signature; the string result is
            ' at index 0.
            Dim results() As Object = Me.Invoke("GetReferenceDictionaryCategories", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetReferenceDictionaryCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; pass the returned IAsyncResult to EndGetReferenceDictionaryCategories.
            Return Me.BeginInvoke("GetReferenceDictionaryCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetReferenceDictionaryCategories(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows errors from the request and otherwise returns the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReferenceDictionaryCategoriesAsync()
            ' Forwards with no user state.
            Me.GetReferenceDictionaryCategoriesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetReferenceDictionaryCategoriesAsync(ByVal userState As Object)
            ' Lazy, reusable completion callback for this operation.
            If (Me.GetReferenceDictionaryCategoriesOperationCompleted Is Nothing) Then
                Me.GetReferenceDictionaryCategoriesOperationCompleted = AddressOf Me.OnGetReferenceDictionaryCategoriesOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("GetReferenceDictionaryCategories", New Object(-1) {}, Me.GetReferenceDictionaryCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferenceDictionaryCategoriesOperationCompleted(ByVal arg As Object)
            ' Without handlers on GetReferenceDictionaryCategoriesCompleted, the result is
            ' dropped.
            If (Not (Me.GetReferenceDictionaryCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed completion arguments from the base-class results.
                RaiseEvent GetReferenceDictionaryCategoriesCompleted(Me, New GetReferenceDictionaryCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for GetAgencyInfo, which has no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAgencyInfo", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAgencyInfo() As String
            ' Empty argument array; a fault is thrown from Invoke, and a normal reply is read from
            ' index 0.
            Dim results() As Object = Me.Invoke("GetAgencyInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgencyInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetAgencyInfo.
            Return Me.BeginInvoke("GetAgencyInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAgencyInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call, propagating any error, and returns the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAgencyInfoAsync()
            ' Forwards with userState Nothing.
            Me.GetAgencyInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAgencyInfoAsync(ByVal userState As Object)
            ' Creates the completion callback once and keeps it for later GetAgencyInfoAsync
            ' calls.
            If (Me.GetAgencyInfoOperationCompleted Is Nothing) Then
                Me.GetAgencyInfoOperationCompleted = AddressOf Me.OnGetAgencyInfoOperationCompleted
            End If
            ' Result delivery is through GetAgencyInfoCompleted only.
            Me.InvokeAsync("GetAgencyInfo", New Object(-1) {}, Me.GetAgencyInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgencyInfoOperationCompleted(ByVal arg As Object)
            ' The backing-field check means nothing is raised while no handler is attached.
            If (Not (Me.GetAgencyInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancellation flag and state to
                ' GetAgencyInfoCompletedEventArgs.
                RaiseEvent GetAgencyInfoCompleted(Me, New GetAgencyInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for SaveCountyCityByZip, which sends one string and receives a string
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveCountyCityByZip", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCountyCityByZip(ByVal countyCityByZip As String) As String
            ' The single countyCityByZip string is sent as is. The reply string comes back at
            ' index 0.
            Dim results() As Object = Me.Invoke("SaveCountyCityByZip", New Object() {countyCityByZip})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveCountyCityByZip(ByVal countyCityByZip As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the save. Its error, if any, is rethrown by EndSaveCountyCityByZip.
            Return Me.BeginInvoke("SaveCountyCityByZip", New Object() {countyCityByZip}, callback, asyncState)
        End Function
        
        Public Function EndSaveCountyCityByZip(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish and returns the reply string, or throws.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveCountyCityByZipAsync(ByVal countyCityByZip As String)
            ' Forwards with no user state.
            Me.SaveCountyCityByZipAsync(countyCityByZip, Nothing)
        End Sub
        
        Public Overloads Sub SaveCountyCityByZipAsync(ByVal countyCityByZip As String, ByVal userState As Object)
            ' One-time creation of the save's completion callback.
            If (Me.SaveCountyCityByZipOperationCompleted Is Nothing) Then
                Me.SaveCountyCityByZipOperationCompleted = AddressOf Me.OnSaveCountyCityByZipOperationCompleted
            End If
            ' Starts the save without blocking; the reply reaches SaveCountyCityByZipCompleted.
            Me.InvokeAsync("SaveCountyCityByZip", New Object() {countyCityByZip}, Me.SaveCountyCityByZipOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCountyCityByZipOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when SaveCountyCityByZipCompleted has no handlers.
            If (Not (Me.SaveCountyCityByZipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the save outcome into SaveCountyCityByZipCompletedEventArgs.
                RaiseEvent SaveCountyCityByZipCompleted(Me, New SaveCountyCityByZipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding settings for SaveReferenceDictionaryItem, with one string parameter and a string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveReferenceDictionaryItem", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveReferenceDictionaryItem(ByVal referenceDictionaryItem As String) As String
            ' Sends referenceDictionaryItem as the only argument; a fault surfaces as an exception
            ' here.
            Dim results() As Object = Me.Invoke("SaveReferenceDictionaryItem", New Object() {referenceDictionaryItem})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveReferenceDictionaryItem(ByVal referenceDictionaryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the save; pass the result to EndSaveReferenceDictionaryItem.
            Return Me.BeginInvoke("SaveReferenceDictionaryItem", New Object() {referenceDictionaryItem}, callback, asyncState)
        End Function
        
        Public Function EndSaveReferenceDictionaryItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the save, rethrowing any error, and returns index 0 as the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveReferenceDictionaryItemAsync(ByVal referenceDictionaryItem As String)
            ' Forwards with userState Nothing.
            Me.SaveReferenceDictionaryItemAsync(referenceDictionaryItem, Nothing)
        End Sub
        
        Public Overloads Sub SaveReferenceDictionaryItemAsync(ByVal referenceDictionaryItem As String, ByVal userState As Object)
            ' The completion callback for this save is created once and reused.
            If (Me.SaveReferenceDictionaryItemOperationCompleted Is Nothing) Then
                Me.SaveReferenceDictionaryItemOperationCompleted = AddressOf Me.OnSaveReferenceDictionaryItemOperationCompleted
            End If
            ' Starts the save and returns immediately. Completion is routed through the stored
            ' callback.
            Me.InvokeAsync("SaveReferenceDictionaryItem", New Object() {referenceDictionaryItem}, Me.SaveReferenceDictionaryItemOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
