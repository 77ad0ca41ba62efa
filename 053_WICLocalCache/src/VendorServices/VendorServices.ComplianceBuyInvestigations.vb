' Client-side SOAP proxy calls, added to the VendorServices partial class, that read and save
' compliance buy participants, investigators and packages and vendor investigations on the remote
' VendorServices web service. Each operation comes in up to four forms that share one wire
' contract: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke,
' and a pair of event-based Async overloads through InvokeAsync. The event-based path keeps one
' completion delegate per operation, created on first use. Where the matching
' On...OperationCompleted method appears here, that delegate turns the generic
' InvokeCompletedEventArgs into an operation-specific completed event, but only when a handler is
' subscribed. Every result is read from index 0 of the returned object array and cast to a
' DataTable, DataSet, String, Integer or Boolean.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The SOAPAction URI and the request and response namespaces must match what the service
        ''' publishes. With Literal use and Wrapped style, the call goes out as one element named
        ''' after the operation in the request namespace, and the result comes back wrapped the same
        ''' way. CompressionSoapExtensionAttribute is applied here and on every other operation in
        ''' this file.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyParticipants", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyParticipants() As System.Data.DataTable
            ' Invoke finds the proxy method by this string, so it must stay identical to the
            ' Visual Basic method name. New Object(-1) {} is a zero-length array because the
            ' operation takes no parameters. Invoke matches array slots to the method's parameters
            ' by position.
            Dim results() As Object = Me.Invoke("GetComplianceBuyParticipants", New Object(-1) {})
            ' Invoke places the return value at index 0 of the results array, and it raises a SOAP
            ' fault as an exception before this cast runs. If results(0) is Nothing, CType yields
            ' Nothing rather than failing.
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking the caller. callback runs when the response
        ''' arrives, and asyncState is exposed on the returned IAsyncResult. The caller must later
        ''' pass that IAsyncResult to EndGetComplianceBuyParticipants to obtain the table or the
        ''' error.
        ''' </summary>
        Public Function BeginGetComplianceBuyParticipants(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyParticipants", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetComplianceBuyParticipants(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' EndInvoke waits if the call has not finished and rethrows any failure of the
            ' request. Errors from the Begin call therefore surface here rather than at
            ' BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so the completed event reports Nothing as UserState. Calls
        ''' started through this overload cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub GetComplianceBuyParticipantsAsync()
            Me.GetComplianceBuyParticipantsAsync(Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyParticipantsAsync(ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in the field.
            ' Later calls reuse that one delegate instead of allocating a new one each time.
            If (Me.GetComplianceBuyParticipantsOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyParticipantsOperationCompleted = AddressOf Me.OnGetComplianceBuyParticipantsOperationCompleted
            End If
            ' InvokeAsync sends the request in the background and later calls the delegate with an
            ' InvokeCompletedEventArgs. The call is posted through the synchronization context
            ' captured here, so in a UI application the completed event runs on the thread that
            ' started it. userState is handed back in the event, and it is also the key that
            ' CancelAsync on the base protocol uses to cancel this particular call.
            Me.InvokeAsync("GetComplianceBuyParticipants", New Object(-1) {}, Me.GetComplianceBuyParticipantsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the generic completion callback to the typed
        ''' GetComplianceBuyParticipantsCompleted event. arg is the InvokeCompletedEventArgs built
        ''' by InvokeAsync, which is why the direct CType below is used.
        ''' </summary>
        Private Sub OnGetComplianceBuyParticipantsOperationCompleted(ByVal arg As Object)
            ' GetComplianceBuyParticipantsCompletedEvent is the backing field that Visual Basic
            ' generates for the event. When no handler is attached it is Nothing, no event args
            ' are built, and the result or error of the call is not reported anywhere.
            If (Not (Me.GetComplianceBuyParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args together.
                ' A failed or cancelled call reaches handlers through the same event as a
                ' successful one, with Error or Cancelled set.
                RaiseEvent GetComplianceBuyParticipantsCompleted(Me, New GetComplianceBuyParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same contract shape as GetComplianceBuyParticipants: no parameters and a DataTable
        ''' result, but with its own SOAPAction, its own completion delegate and its own completed
        ''' event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigators", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyInvestigators() As System.Data.DataTable
            ' The operation string, not the method name used by callers, selects the SOAP action.
            ' Renaming either one without the other breaks the lookup.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigators", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Function BeginGetComplianceBuyInvestigators(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The IAsyncResult returned here must be passed to
            ' EndGetComplianceBuyInvestigators and to no other End method.
            Return Me.BeginInvoke("GetComplianceBuyInvestigators", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetComplianceBuyInvestigators(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Any exception raised while the request ran is rethrown by EndInvoke at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Overloads Sub GetComplianceBuyInvestigatorsAsync()
            Me.GetComplianceBuyInvestigatorsAsync(Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyInvestigatorsAsync(ByVal userState As Object)
            ' Lazily wires OnGetComplianceBuyInvestigatorsOperationCompleted the first time, then
            ' reuses it for every later call on this proxy instance.
            If (Me.GetComplianceBuyInvestigatorsOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyInvestigatorsOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorsOperationCompleted
            End If
            Me.InvokeAsync("GetComplianceBuyInvestigators", New Object(-1) {}, Me.GetComplianceBuyInvestigatorsOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyInvestigatorsOperationCompleted(ByVal arg As Object)
            ' Skips event creation when nobody listens to GetComplianceBuyInvestigatorsCompleted.
            If (Not (Me.GetComplianceBuyInvestigatorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyInvestigatorsCompleted(Me, New GetComplianceBuyInvestigatorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' With Wrapped style, the parameter name InvestigatorID becomes the child element name
        ''' inside the request element. Renaming the parameter changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigatorByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyInvestigatorByID(ByVal InvestigatorID As Integer) As System.Data.DataTable
            ' InvestigatorID is boxed into the single parameter slot. Because Invoke serializes
            ' slots by position, the array order must follow the method signature exactly.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID})
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Takes InvestigatorID before the callback and state arguments, mirroring the synchronous
        ''' parameter list.
        ''' </summary>
        Public Function BeginGetComplianceBuyInvestigatorByID(ByVal InvestigatorID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID}, callback, asyncState)
        End Function

        Public Function EndGetComplianceBuyInvestigatorByID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast is unchanged from the synchronous form, so both paths hand back the same
            ' DataTable shape for a given investigator.
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Overloads Sub GetComplianceBuyInvestigatorByIDAsync(ByVal InvestigatorID As Integer)
            ' Passes Nothing as userState, so the event cannot tell this lookup apart from others
            ' started the same way.
            Me.GetComplianceBuyInvestigatorByIDAsync(InvestigatorID, Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyInvestigatorByIDAsync(ByVal InvestigatorID As Integer, ByVal userState As Object)
            If (Me.GetComplianceBuyInvestigatorByIDOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyInvestigatorByIDOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorByIDOperationCompleted
            End If
            ' InvestigatorID is copied into a new array when this line runs. Later changes to the
            ' caller's variable do not affect the pending request.
            Me.InvokeAsync("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID}, Me.GetComplianceBuyInvestigatorByIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyInvestigatorByIDOperationCompleted(ByVal arg As Object)
            ' Raises GetComplianceBuyInvestigatorByIDCompleted only when at least one handler is
            ' attached.
            If (Not (Me.GetComplianceBuyInvestigatorByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyInvestigatorByIDCompleted(Me, New GetComplianceBuyInvestigatorByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a DataTable and receives one back. A DataTable can only be XML-serialized when its
        ''' TableName is set, so an unnamed table makes the call fail before anything reaches the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyParticipants", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuyParticipants(ByVal dt As System.Data.DataTable) As System.Data.DataTable
            ' dt is serialized when Invoke runs, so the request carries the table's contents at
            ' that moment.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyParticipants", New Object() {dt})
            ' The returned table is a newly deserialized object, not the dt that was passed in.
            ' The caller's table is not updated by this call.
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Function BeginSaveComplianceBuyParticipants(ByVal dt As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as SaveComplianceBuyParticipants without blocking. The result comes
            ' from EndSaveComplianceBuyParticipants.
            Return Me.BeginInvoke("SaveComplianceBuyParticipants", New Object() {dt}, callback, asyncState)
        End Function

        Public Function EndSaveComplianceBuyParticipants(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Overloads Sub SaveComplianceBuyParticipantsAsync(ByVal dt As System.Data.DataTable)
            ' Passes Nothing as userState, so a cancellation keyed by state cannot target this
            ' save.
            Me.SaveComplianceBuyParticipantsAsync(dt, Nothing)
        End Sub

        Public Overloads Sub SaveComplianceBuyParticipantsAsync(ByVal dt As System.Data.DataTable, ByVal userState As Object)
            If (Me.SaveComplianceBuyParticipantsOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyParticipantsOperationCompleted = AddressOf Me.OnSaveComplianceBuyParticipantsOperationCompleted
            End If
            ' dt is passed by reference into the parameter array, so the table the caller supplies
            ' is the one that gets serialized for the pending request.
            Me.InvokeAsync("SaveComplianceBuyParticipants", New Object() {dt}, Me.SaveComplianceBuyParticipantsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveComplianceBuyParticipantsOperationCompleted(ByVal arg As Object)
            ' Raises SaveComplianceBuyParticipantsCompleted only when a handler exists. Without
            ' one, a failed save raises no error at all.
            If (Not (Me.SaveComplianceBuyParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplianceBuyParticipantsCompleted(Me, New SaveComplianceBuyParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same DataTable-in, DataTable-out shape as SaveComplianceBuyParticipants, sent under its
        ''' own SOAPAction. The same TableName requirement applies to dt.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyInvestigators", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuyInvestigators(ByVal dt As System.Data.DataTable) As System.Data.DataTable
            ' The response table is read from index 0 of the results array and returned as a
            ' separate deserialized object.
            Dim results() As Object = Me.Invoke("SaveComplianceBuyInvestigators", New Object() {dt})
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Function BeginSaveComplianceBuyInvestigators(ByVal dt As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is what EndSaveComplianceBuyInvestigators needs to
            ' retrieve the saved table or rethrow the error.
            Return Me.BeginInvoke("SaveComplianceBuyInvestigators", New Object() {dt}, callback, asyncState)
        End Function

        Public Function EndSaveComplianceBuyInvestigators(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function

        Public Overloads Sub SaveComplianceBuyInvestigatorsAsync(ByVal dt As System.Data.DataTable)
            Me.SaveComplianceBuyInvestigatorsAsync(dt, Nothing)
        End Sub

        Public Overloads Sub SaveComplianceBuyInvestigatorsAsync(ByVal dt As System.Data.DataTable, ByVal userState As Object)
            If (Me.SaveComplianceBuyInvestigatorsOperationCompleted Is Nothing) Then
                ' First-use creation of the completion delegate for this operation.
                Me.SaveComplianceBuyInvestigatorsOperationCompleted = AddressOf Me.OnSaveComplianceBuyInvestigatorsOperationCompleted
            End If
            Me.InvokeAsync("SaveComplianceBuyInvestigators", New Object() {dt}, Me.SaveComplianceBuyInvestigatorsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveComplianceBuyInvestigatorsOperationCompleted(ByVal arg As Object)
            ' No handler attached to SaveComplianceBuyInvestigatorsCompleted means nothing is
            ' raised.
            If (Not (Me.SaveComplianceBuyInvestigatorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplianceBuyInvestigatorsCompleted(Me, New SaveComplianceBuyInvestigatorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the compliance buy as one XML string and returns an Integer. The string is sent as
        ''' the text content of one element, so the serializer escapes any markup in it rather than
        ''' embedding it as child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlyComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOnlyComplianceBuy(ByVal ComplianceBuyXml As String) As Integer
            ' ComplianceBuyXml fills the only parameter slot. A Nothing string is still passed
            ' through to serialization as is.
            Dim results() As Object = Me.Invoke("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml})
            ' CType from the boxed result to Integer turns Nothing into 0. A 0 returned here
            ' cannot be told apart from an absent value.
            Return CType(results(0),Integer)
        End Function

        Public Function BeginSaveOnlyComplianceBuy(ByVal ComplianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml}, callback, asyncState)
        End Function

        Public Function EndSaveOnlyComplianceBuy(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion as the synchronous form, with the same 0-for-Nothing
            ' outcome.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub SaveOnlyComplianceBuyAsync(ByVal ComplianceBuyXml As String)
            Me.SaveOnlyComplianceBuyAsync(ComplianceBuyXml, Nothing)
        End Sub

        Public Overloads Sub SaveOnlyComplianceBuyAsync(ByVal ComplianceBuyXml As String, ByVal userState As Object)
            If (Me.SaveOnlyComplianceBuyOperationCompleted Is Nothing) Then
                Me.SaveOnlyComplianceBuyOperationCompleted = AddressOf Me.OnSaveOnlyComplianceBuyOperationCompleted
            End If
            ' The XML string is captured in the parameter array when the call starts. userState
            ' comes back unchanged in SaveOnlyComplianceBuyCompleted.
            Me.InvokeAsync("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml}, Me.SaveOnlyComplianceBuyOperationCompleted, userState)
        End Sub

        Private Sub OnSaveOnlyComplianceBuyOperationCompleted(ByVal arg As Object)
            ' Raises SaveOnlyComplianceBuyCompleted only when a handler is attached.
            If (Not (Me.SaveOnlyComplianceBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOnlyComplianceBuyCompleted(Me, New SaveOnlyComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes an Integer id and returns a String. VendorInvestigationID becomes the element name
        ''' inside the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInvestigation(ByVal VendorInvestigationID As Integer) As String
            Dim results() As Object = Me.Invoke("GetVendorInvestigation", New Object() {VendorInvestigationID})
            ' Casting to String leaves Nothing as Nothing, so callers must handle a missing result
            ' themselves.
            Return CType(results(0),String)
        End Function

        Public Function BeginGetVendorInvestigation(ByVal VendorInvestigationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form. The callback receives the IAsyncResult, and EndGetVendorInvestigation
            ' turns it into the string.
            Return Me.BeginInvoke("GetVendorInvestigation", New Object() {VendorInvestigationID}, callback, asyncState)
        End Function

        Public Function EndGetVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetVendorInvestigationAsync(ByVal VendorInvestigationID As Integer)
            Me.GetVendorInvestigationAsync(VendorInvestigationID, Nothing)
        End Sub

        Public Overloads Sub GetVendorInvestigationAsync(ByVal VendorInvestigationID As Integer, ByVal userState As Object)
            If (Me.GetVendorInvestigationOperationCompleted Is Nothing) Then
                Me.GetVendorInvestigationOperationCompleted = AddressOf Me.OnGetVendorInvestigationOperationCompleted
            End If
            ' Wires the completion delegate once, then sends VendorInvestigationID with the
            ' caller's userState.
            Me.InvokeAsync("GetVendorInvestigation", New Object() {VendorInvestigationID}, Me.GetVendorInvestigationOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorInvestigationOperationCompleted(ByVal arg As Object)
            ' Builds GetVendorInvestigationCompletedEventArgs only for subscribed handlers.
            If (Not (Me.GetVendorInvestigationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInvestigationCompleted(Me, New GetVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends investigation records as a single XML string and returns a String. The service's
        ''' reply format is not interpreted here and is passed straight to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorInvestigation(ByVal InvestigationRecordsXML As String) As String
            ' InvestigationRecordsXML is serialized as escaped element text, so any length of
            ' records travels in one element.
            Dim results() As Object = Me.Invoke("SaveVendorInvestigation", New Object() {InvestigationRecordsXML})
            Return CType(results(0),String)
        End Function

        Public Function BeginSaveVendorInvestigation(ByVal InvestigationRecordsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorInvestigation", New Object() {InvestigationRecordsXML}, callback, asyncState)
        End Function

        Public Function EndSaveVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows a fault from the save here. A successful call yields the response
            ' string, or Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub SaveVendorInvestigationAsync(ByVal InvestigationRecordsXML As String)
            Me.SaveVendorInvestigationAsync(InvestigationRecordsXML, Nothing)
        End Sub

        Public Overloads Sub SaveVendorInvestigationAsync(ByVal InvestigationRecordsXML As String, ByVal userState As Object)
            If (Me.SaveVendorInvestigationOperationCompleted Is Nothing) Then
                Me.SaveVendorInvestigationOperationCompleted = AddressOf Me.OnSaveVendorInvestigationOperationCompleted
            End If
            ' Starts the save in the background. Without a handler on
            ' SaveVendorInvestigationCompleted, the reply is never seen.
            Me.InvokeAsync("SaveVendorInvestigation", New Object() {InvestigationRecordsXML}, Me.SaveVendorInvestigationOperationCompleted, userState)
        End Sub

        Private Sub OnSaveVendorInvestigationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorInvestigationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorInvestigationCompleted(Me, New SaveVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a DataSet rather than a DataTable, so a single response can carry several tables
        ''' and their relations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyPackages() As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetComplianceBuyPackages", New Object(-1) {})
            ' Like the other casts, a Nothing result passes through unchanged instead of throwing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Function BeginGetComplianceBuyPackages(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' An empty parameter array again, because this operation takes no input.
            Return Me.BeginInvoke("GetComplianceBuyPackages", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetComplianceBuyPackagesAsync()
            Me.GetComplianceBuyPackagesAsync(Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyPackagesAsync(ByVal userState As Object)
            ' Creates the completion delegate for this operation on first use and keeps it for
            ' later calls.
            If (Me.GetComplianceBuyPackagesOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyPackagesOperationCompleted = AddressOf Me.OnGetComplianceBuyPackagesOperationCompleted
            End If
            Me.InvokeAsync("GetComplianceBuyPackages", New Object(-1) {}, Me.GetComplianceBuyPackagesOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
            ' Skips building GetComplianceBuyPackagesCompletedEventArgs when no handler is
            ' attached.
            If (Not (Me.GetComplianceBuyPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyPackagesCompleted(Me, New GetComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a DataSet and returns a Boolean. PackageDS is the element name the service sees
        ''' inside the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UpdateComplianceBuyPackages", New Object() {PackageDS})
            ' CType to Boolean turns Nothing into False, so an absent value reads the same as a
            ' False result.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginUpdateComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking update. The Boolean is retrieved through EndUpdateComplianceBuyPackages
            ' with the IAsyncResult returned here.
            Return Me.BeginInvoke("UpdateComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
        End Function

        Public Function EndUpdateComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the synchronous form, with False for Nothing.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub UpdateComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
            Me.UpdateComplianceBuyPackagesAsync(PackageDS, Nothing)
        End Sub

        Public Overloads Sub UpdateComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
            If (Me.UpdateComplianceBuyPackagesOperationCompleted Is Nothing) Then
                Me.UpdateComplianceBuyPackagesOperationCompleted = AddressOf Me.OnUpdateComplianceBuyPackagesOperationCompleted
            End If
            ' PackageDS is the DataSet that gets serialized for this pending call, and userState
            ' is returned in UpdateComplianceBuyPackagesCompleted.
            Me.InvokeAsync("UpdateComplianceBuyPackages", New Object() {PackageDS}, Me.UpdateComplianceBuyPackagesOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
            ' Raises UpdateComplianceBuyPackagesCompleted only when a handler exists.
            If (Not (Me.UpdateComplianceBuyPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateComplianceBuyPackagesCompleted(Me, New UpdateComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same DataSet-in, Boolean-out contract as UpdateComplianceBuyPackages but under a
        ''' separate SOAPAction and operation element. The service chooses between them by action
        ''' and element name, not by payload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("SaveComplianceBuyPackages", New Object() {PackageDS})
            ' False comes back both for an explicit False from the service and for a missing
            ' value.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginSaveComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here must go to EndSaveComplianceBuyPackages to obtain the
            ' Boolean or the rethrown error.
            Return Me.BeginInvoke("SaveComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
        End Function

        Public Function EndSaveComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SaveComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
            ' Passes Nothing as userState, so this save cannot be singled out by state for
            ' cancellation.
            Me.SaveComplianceBuyPackagesAsync(PackageDS, Nothing)
        End Sub

        Public Overloads Sub SaveComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveComplianceBuyPackagesOperationCompleted Is Nothing) Then
                ' Wires OnSaveComplianceBuyPackagesOperationCompleted as the callback InvokeAsync
                ' calls when the request ends. It is assigned only while the field is still
                ' Nothing.
                Me.SaveComplianceBuyPackagesOperationCompleted = AddressOf Me.OnSaveComplianceBuyPackagesOperationCompleted
            End If
            ' Sends PackageDS in the background. The outcome arrives only through that completion
            ' callback, never as a return value.
            Me.InvokeAsync("SaveComplianceBuyPackages", New Object() {PackageDS}, Me.SaveComplianceBuyPackagesOperationCompleted, userState)
        End Sub

    End Class

End Namespace
