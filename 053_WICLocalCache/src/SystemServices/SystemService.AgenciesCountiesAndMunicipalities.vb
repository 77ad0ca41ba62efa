' Wraps a remote SOAP service as a client class, exposing its agency, county, municipality,
' service-site and reference-dictionary operations as methods that each send one string argument
' (or none) and return the service's string reply. Most operations come in three calling styles
' that share one operation name: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event style through InvokeAsync. In the event style, each
' operation stores a callback delegate the first time it is needed. That callback receives the
' finished call and turns its results into a typed Completed event. Every path relies on the
' operation name string matching the method that carries the SOAP attribute.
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
        ''' Each Completed event is raised only from its matching On...OperationCompleted handler
        ''' after an event-style call finishes. It runs on the synchronization context that was
        ''' current when InvokeAsync started the call.
        ''' </summary>
        Public Event DeleteAgencyCompleted As DeleteAgencyCompletedEventHandler
        Public Event DeleteCountyCompleted As DeleteCountyCompletedEventHandler
        Public Event DeleteReferenceDictionaryItemCompleted As DeleteReferenceDictionaryItemCompletedEventHandler
        Public Event GetAgencyCompleted As GetAgencyCompletedEventHandler
        Public Event GetCountyInfoCompleted As GetCountyInfoCompletedEventHandler
        Public Event SaveCountyCompleted As SaveCountyCompletedEventHandler
        Public Event SaveLegalMunicipalityCompleted As SaveLegalMunicipalityCompletedEventHandler
        ''' <summary>
        ''' Handlers attach with AddHandler, and Visual Basic keeps them in a hidden backing field
        ''' named after the event plus "Event". The completion handlers below test that field before
        ''' raising the event.
        ''' </summary>
        Public Event SaveLocalMunicipalityCompleted As SaveLocalMunicipalityCompletedEventHandler
        
        ''' <summary>
        ''' Completion callback for the event-style save of a single reference dictionary item. It
        ''' has the SendOrPostCallback shape that InvokeAsync expects and adapts the framework's
        ''' generic completion data into this operation's own event args.
        ''' </summary>
        Private Sub OnSaveReferenceDictionaryItemOperationCompleted(ByVal arg As Object)
            ' SaveReferenceDictionaryItemCompletedEvent is the event's backing field. Testing it
            ' first skips the cast and the args allocation when nobody is listening, since
            ' RaiseEvent with no handlers would do nothing anyway.
            If (Not (Me.SaveReferenceDictionaryItemCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its callback an InvokeCompletedEventArgs, so this cast holds
                ' for calls started through it; any other object passed in would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are handed on unchanged: Results holds the reply values with the
                ' return value at index 0, Error the exception from a failed call, Cancelled
                ' whether CancelAsync stopped it, and UserState the token the caller supplied.
                RaiseEvent SaveReferenceDictionaryItemCompleted(Me, New SaveReferenceDictionaryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveReferenceDictionaryItems", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveReferenceDictionaryItems(ByVal referenceDictionaryItemsxml As String) As String
            ' Blocks the calling thread until the reply arrives or Timeout elapses. Invoke finds
            ' the SOAP settings by this name string, so it must stay equal to the method name if
            ' either is renamed. A SOAP fault surfaces as SoapException and a transport failure as
            ' WebException.
            Dim results() As Object = Me.Invoke("SaveReferenceDictionaryItems", New Object() {referenceDictionaryItemsxml})
            ' Results holds the return value first, followed by any out parameters; with none
            ' here, index 0 is the only element. CType turns it into a String, and a null reply
            ' stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveReferenceDictionaryItems(ByVal referenceDictionaryItemsxml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback runs when
            ' the reply arrives, and the returned IAsyncResult must later be passed to
            ' EndSaveReferenceDictionaryItems to collect the result.
            Return Me.BeginInvoke("SaveReferenceDictionaryItems", New Object() {referenceDictionaryItemsxml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveReferenceDictionaryItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any exception the request
            ' raised, so faults from the Begin call show up here rather than inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveReferenceDictionaryItemsAsync(ByVal referenceDictionaryItemsxml As String)
            ' Passes Nothing as the user state, so completions of overlapping calls made through
            ' this overload cannot be told apart by UserState.
            Me.SaveReferenceDictionaryItemsAsync(referenceDictionaryItemsxml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveReferenceDictionaryItemsAsync(ByVal referenceDictionaryItemsxml As String, ByVal userState As Object)
            ' The SendOrPostCallback is created once, on the first event-style call, and reused by
            ' later ones, so repeated calls do not allocate a new delegate each time.
            If (Me.SaveReferenceDictionaryItemsOperationCompleted Is Nothing) Then
                Me.SaveReferenceDictionaryItemsOperationCompleted = AddressOf Me.OnSaveReferenceDictionaryItemsOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call ends, in success or failure, it posts
            ' OnSaveReferenceDictionaryItemsOperationCompleted to the synchronization context
            ' current at this moment, such as a UI thread, so Completed handlers run there.
            Me.InvokeAsync("SaveReferenceDictionaryItems", New Object() {referenceDictionaryItemsxml}, Me.SaveReferenceDictionaryItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the single-item handler above but for the batch operation, raising
        ''' SaveReferenceDictionaryItemsCompleted with the same four pieces of completion data.
        ''' </summary>
        Private Sub OnSaveReferenceDictionaryItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveReferenceDictionaryItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReferenceDictionaryItemsCompleted(Me, New SaveReferenceDictionaryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveAgency", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveAgency(ByVal agency As String) As String
            ' The agency argument travels as a single string. With the wrapped literal style, the
            ' parameter name becomes the XML element name in the request, so renaming agency
            ' changes what the service receives.
            Dim results() As Object = Me.Invoke("SaveAgency", New Object() {agency})
            ' The string the service returns is handed back unchanged; no parsing or checking
            ' happens here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAgency(ByVal agency As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A non-Nothing asyncState object comes back as IAsyncResult.AsyncState, which lets a
            ' shared callback tell which request finished.
            Return Me.BeginInvoke("SaveAgency", New Object() {agency}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAgency(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass the IAsyncResult returned by BeginSaveAgency; EndInvoke reads the response held
            ' by it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAgencyAsync(ByVal agency As String)
            ' Convenience overload, identical to calling the two-argument form with no user state.
            Me.SaveAgencyAsync(agency, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAgencyAsync(ByVal agency As String, ByVal userState As Object)
            ' Uses the same lazy, one-time delegate setup as the other operations. The field
            ' belongs to the proxy instance, so each instance creates its own delegate.
            If (Me.SaveAgencyOperationCompleted Is Nothing) Then
                Me.SaveAgencyOperationCompleted = AddressOf Me.OnSaveAgencyOperationCompleted
            End If
            ' The agency string is packed into a one-element array whose order must match the
            ' parameter list of SaveAgency, because values are mapped to parameters by position.
            Me.InvokeAsync("SaveAgency", New Object() {agency}, Me.SaveAgencyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the call ends. If SaveAgencyCompleted has no subscriber, the outcome,
        ''' including any error, is dropped without notice.
        ''' </summary>
        Private Sub OnSaveAgencyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAgencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the proxy itself as sender, so one handler can serve several
                ' proxy instances.
                RaiseEvent SaveAgencyCompleted(Me, New SaveAgencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteCountyCityByZip", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteCountyCityByZip(ByVal countyCityByZip As String) As String
            ' Sends the countyCityByZip string as the sole request element. The operation name
            ' here, the SOAP action in the attribute and the server method must agree, or the
            ' request will not reach the intended server method.
            Dim results() As Object = Me.Invoke("DeleteCountyCityByZip", New Object() {countyCityByZip})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCountyCityByZip(ByVal countyCityByZip As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both callback and asyncState may be Nothing; the caller must then wait on the
            ' IAsyncResult before calling EndDeleteCountyCityByZip.
            Return Me.BeginInvoke("DeleteCountyCityByZip", New Object() {countyCityByZip}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCountyCityByZip(ByVal asyncResult As System.IAsyncResult) As String
            ' A call that timed out or failed after BeginDeleteCountyCityByZip throws at this
            ' point, not when Begin was called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCountyCityByZipAsync(ByVal countyCityByZip As String)
            Me.DeleteCountyCityByZipAsync(countyCityByZip, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCountyCityByZipAsync(ByVal countyCityByZip As String, ByVal userState As Object)
            If (Me.DeleteCountyCityByZipOperationCompleted Is Nothing) Then
                Me.DeleteCountyCityByZipOperationCompleted = AddressOf Me.OnDeleteCountyCityByZipOperationCompleted
            End If
            ' Calls started while another is still running each get their own completion, matched
            ' to the caller through the userState passed here.
            Me.InvokeAsync("DeleteCountyCityByZip", New Object() {countyCityByZip}, Me.DeleteCountyCityByZipOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCountyCityByZipOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCountyCityByZipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCountyCityByZipCompleted(Me, New DeleteCountyCityByZipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteReferenceDictionaryItem", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteReferenceDictionaryItem(ByVal referenceDictionaryItem As String) As String
            ' Like the other operations, this blocks the caller. Server-side errors appear as
            ' SoapException rather than as a returned value.
            Dim results() As Object = Me.Invoke("DeleteReferenceDictionaryItem", New Object() {referenceDictionaryItem})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteReferenceDictionaryItem(ByVal referenceDictionaryItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteReferenceDictionaryItem", New Object() {referenceDictionaryItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteReferenceDictionaryItem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteReferenceDictionaryItemAsync(ByVal referenceDictionaryItem As String)
            Me.DeleteReferenceDictionaryItemAsync(referenceDictionaryItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReferenceDictionaryItemAsync(ByVal referenceDictionaryItem As String, ByVal userState As Object)
            If (Me.DeleteReferenceDictionaryItemOperationCompleted Is Nothing) Then
                Me.DeleteReferenceDictionaryItemOperationCompleted = AddressOf Me.OnDeleteReferenceDictionaryItemOperationCompleted
            End If
            ' If two calls still running share the same userState object, it is ambiguous which
            ' one a later CancelAsync or Completed event refers to.
            Me.InvokeAsync("DeleteReferenceDictionaryItem", New Object() {referenceDictionaryItem}, Me.DeleteReferenceDictionaryItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReferenceDictionaryItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteReferenceDictionaryItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReferenceDictionaryItemCompleted(Me, New DeleteReferenceDictionaryItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteAgency", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteAgency(ByVal agency As String) As String
            ' Uses the same parameter name, agency, as SaveAgency. In the wrapped style the
            ' request element sits inside a different operation element, so the two messages do
            ' not collide.
            Dim results() As Object = Me.Invoke("DeleteAgency", New Object() {agency})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteAgency(ByVal agency As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAgency", New Object() {agency}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteAgency(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteAgencyAsync(ByVal agency As String)
            Me.DeleteAgencyAsync(agency, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteAgencyAsync(ByVal agency As String, ByVal userState As Object)
            If (Me.DeleteAgencyOperationCompleted Is Nothing) Then
                Me.DeleteAgencyOperationCompleted = AddressOf Me.OnDeleteAgencyOperationCompleted
            End If
            ' The completion delegate is shared by every event-style DeleteAgency call on this
            ' instance, so all such calls end in the same DeleteAgencyCompleted event.
            Me.InvokeAsync("DeleteAgency", New Object() {agency}, Me.DeleteAgencyOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAgencyOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAgencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAgencyCompleted(Me, New DeleteAgencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveLegalMunicipality", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveLegalMunicipality(ByVal legalMunicipalityXml As String) As String
            ' The municipality payload is passed as a string rather than a typed object, so the
            ' serializer escapes it as plain text. Any inner structure is left for the two ends to
            ' agree on.
            Dim results() As Object = Me.Invoke("SaveLegalMunicipality", New Object() {legalMunicipalityXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveLegalMunicipality(ByVal legalMunicipalityXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveLegalMunicipality", New Object() {legalMunicipalityXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveLegalMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveLegalMunicipalityAsync(ByVal legalMunicipalityXml As String)
            Me.SaveLegalMunicipalityAsync(legalMunicipalityXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveLegalMunicipalityAsync(ByVal legalMunicipalityXml As String, ByVal userState As Object)
            If (Me.SaveLegalMunicipalityOperationCompleted Is Nothing) Then
                Me.SaveLegalMunicipalityOperationCompleted = AddressOf Me.OnSaveLegalMunicipalityOperationCompleted
            End If
            Me.InvokeAsync("SaveLegalMunicipality", New Object() {legalMunicipalityXml}, Me.SaveLegalMunicipalityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLegalMunicipalityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveLegalMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if SaveLegalMunicipalityCompleted has subscribers; otherwise the
                ' reply is discarded.
                RaiseEvent SaveLegalMunicipalityCompleted(Me, New SaveLegalMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveLocalMunicipality", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveLocalMunicipality(ByVal localMunicipalityXml As String) As String
            ' Has the same shape as SaveLegalMunicipality but is bound to a separate server
            ' operation, so the two are not interchangeable despite identical signatures.
            Dim results() As Object = Me.Invoke("SaveLocalMunicipality", New Object() {localMunicipalityXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveLocalMunicipality(ByVal localMunicipalityXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveLocalMunicipality", New Object() {localMunicipalityXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveLocalMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply for the matching BeginSaveLocalMunicipality call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveLocalMunicipalityAsync(ByVal localMunicipalityXml As String)
            Me.SaveLocalMunicipalityAsync(localMunicipalityXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveLocalMunicipalityAsync(ByVal localMunicipalityXml As String, ByVal userState As Object)
            If (Me.SaveLocalMunicipalityOperationCompleted Is Nothing) Then
                Me.SaveLocalMunicipalityOperationCompleted = AddressOf Me.OnSaveLocalMunicipalityOperationCompleted
            End If
            Me.InvokeAsync("SaveLocalMunicipality", New Object() {localMunicipalityXml}, Me.SaveLocalMunicipalityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLocalMunicipalityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveLocalMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveLocalMunicipalityCompleted(Me, New SaveLocalMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetCountyInfo", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetCountyInfo() As String
            ' GetCountyInfo takes no arguments, so it sends an empty array. New Object(-1) {}
            ' declares an upper bound of -1, which in Visual Basic means zero elements.
            Dim results() As Object = Me.Invoke("GetCountyInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCountyInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same empty argument array, so only callback and asyncState
            ' vary between calls.
            Return Me.BeginInvoke("GetCountyInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCountyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountyInfoAsync()
            ' The parameterless overload passes Nothing as user state, since the operation itself
            ' has no inputs.
            Me.GetCountyInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountyInfoAsync(ByVal userState As Object)
            If (Me.GetCountyInfoOperationCompleted Is Nothing) Then
                Me.GetCountyInfoOperationCompleted = AddressOf Me.OnGetCountyInfoOperationCompleted
            End If
            ' With no arguments and a Nothing user state, two overlapping GetCountyInfoAsync calls
            ' produce completions that look identical to subscribers.
            Me.InvokeAsync("GetCountyInfo", New Object(-1) {}, Me.GetCountyInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountyInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountyInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string is delivered only through the event args; the proxy keeps no
                ' copy of it.
                RaiseEvent GetCountyInfoCompleted(Me, New GetCountyInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteCounty", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteCounty(ByVal county As String) As String
            ' The county string is sent exactly as given; the proxy neither inspects nor validates
            ' it.
            Dim results() As Object = Me.Invoke("DeleteCounty", New Object() {county})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCounty(ByVal county As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteCounty", New Object() {county}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCounty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the request finishes if it has not finished yet.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCountyAsync(ByVal county As String)
            Me.DeleteCountyAsync(county, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCountyAsync(ByVal county As String, ByVal userState As Object)
            If (Me.DeleteCountyOperationCompleted Is Nothing) Then
                Me.DeleteCountyOperationCompleted = AddressOf Me.OnDeleteCountyOperationCompleted
            End If
            Me.InvokeAsync("DeleteCounty", New Object() {county}, Me.DeleteCountyOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCountyOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCountyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCountyCompleted(Me, New DeleteCountyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveCounty", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveCounty(ByVal County As String) As String
            ' The parameter is spelled County with a capital C, and that spelling becomes the
            ' request element name. XML names are case-sensitive, so changing the case alters the
            ' message.
            Dim results() As Object = Me.Invoke("SaveCounty", New Object() {County})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCounty(ByVal County As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCounty", New Object() {County}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCounty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCountyAsync(ByVal County As String)
            Me.SaveCountyAsync(County, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCountyAsync(ByVal County As String, ByVal userState As Object)
            If (Me.SaveCountyOperationCompleted Is Nothing) Then
                Me.SaveCountyOperationCompleted = AddressOf Me.OnSaveCountyOperationCompleted
            End If
            Me.InvokeAsync("SaveCounty", New Object() {County}, Me.SaveCountyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCountyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCountyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is Me, the proxy, so handlers can reach its settings such as Url or
                ' Timeout.
                RaiseEvent SaveCountyCompleted(Me, New SaveCountyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAgency", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAgency(ByVal agencyId As String) As String
            ' agencyId goes out as a string, so any formatting of the id is the caller's job.
            Dim results() As Object = Me.Invoke("GetAgency", New Object() {agencyId})
            ' Nothing is cached, so each call goes to the service again and every repeated lookup
            ' costs a round trip.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgency(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgency", New Object() {agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgency(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAgencyAsync(ByVal agencyId As String)
            Me.GetAgencyAsync(agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAgencyAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetAgencyOperationCompleted Is Nothing) Then
                Me.GetAgencyOperationCompleted = AddressOf Me.OnGetAgencyOperationCompleted
            End If
            Me.InvokeAsync("GetAgency", New Object() {agencyId}, Me.GetAgencyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgencyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAgencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetAgencyCompleted hands subscribers the agency reply along with Error and
                ' Cancelled, on the context captured by GetAgencyAsync.
                RaiseEvent GetAgencyCompleted(Me, New GetAgencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveServiceSite", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveServiceSite(ByVal serviceSite As String) As String
            ' The serviceSite string is sent as the only request element, and the caller's thread
            ' waits for the whole round trip.
            Dim results() As Object = Me.Invoke("SaveServiceSite", New Object() {serviceSite})
            ' The reply is taken from the first Results element and cast to String, like every
            ' other operation here.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
