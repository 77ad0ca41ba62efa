' Client-side proxy for eleven SOAP operations of a remote vendor service: one that sends a text
' body for compliance buy-data errors, plus operations that read or save area modes, geographical
' areas, vendor-area assignments, monitoring vendors and resources, and scheduled monitoring
' visits. Each operation is offered three ways on the inherited SoapHttpClientProtocol: a blocking
' call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based
' Async overload through InvokeAsync. The Async path ends in a private handler that raises the
' matching Completed event. Every operation except the email one returns element zero of the
' result array cast to String. The only per-instance state used here is the completion delegate
' fields and the events' backing delegates.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every operation in this class carries both attributes. The SoapDocumentMethod attribute
        ''' fixes the SOAPAction value and the XML namespace of the request and response wrappers.
        ''' With Literal use and Wrapped style, the arguments travel as child elements of an element
        ''' named after the operation, so renaming a parameter changes the message the server
        ''' receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/EmailComplianceBuyDataErrors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EmailComplianceBuyDataErrors(ByVal Body As String)
            ' Invoke looks up this method's serialization settings by the name string, so the
            ' string must match the method name. It writes Body as the only argument and blocks
            ' until the reply arrives. The returned array is ignored because the operation
            ' declares no result, and a SOAP fault comes out of Invoke as an exception.
            Me.Invoke("EmailComplianceBuyDataErrors", New Object() {Body})
        End Sub
        
        ''' <summary>
        ''' Returns at once without blocking. The callback runs when the reply or failure is in, and
        ''' asyncState rides on the returned IAsyncResult for the caller's own use.
        ''' </summary>
        Public Function BeginEmailComplianceBuyDataErrors(ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EmailComplianceBuyDataErrors", New Object() {Body}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginEmailComplianceBuyDataErrors. EndInvoke waits if
        ''' the call is still running and rethrows the call's exception here, so a failure is only
        ''' seen by calling this method.
        ''' </summary>
        Public Sub EndEmailComplianceBuyDataErrors(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event carries no caller state for this
        ''' call.
        ''' </summary>
        Public Overloads Sub EmailComplianceBuyDataErrorsAsync(ByVal Body As String)
            Me.EmailComplianceBuyDataErrorsAsync(Body, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once and reports through the EmailComplianceBuyDataErrorsCompleted event.
        ''' userState comes back in that event and identifies the call to CancelAsync, so calls that
        ''' run at the same time should each use a distinct object.
        ''' </summary>
        Public Overloads Sub EmailComplianceBuyDataErrorsAsync(ByVal Body As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in a field, so later calls on
            ' the same proxy reuse it instead of allocating a new one each time.
            If (Me.EmailComplianceBuyDataErrorsOperationCompleted Is Nothing) Then
                Me.EmailComplianceBuyDataErrorsOperationCompleted = AddressOf Me.OnEmailComplianceBuyDataErrorsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the handler below runs
            ' there, for example on the UI thread of a forms application.
            Me.InvokeAsync("EmailComplianceBuyDataErrors", New Object() {Body}, Me.EmailComplianceBuyDataErrorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs typed as Object and converts it into
        ''' the public event's arguments.
        ''' </summary>
        Private Sub OnEmailComplianceBuyDataErrorsOperationCompleted(ByVal arg As Object)
            ' This reads the event's backing delegate, which is Nothing while no handler is
            ' attached. In that case the outcome, including any error, is dropped silently.
            If (Not (Me.EmailComplianceBuyDataErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough because the operation returns no value.
                ' Handlers should check Error and Cancelled before treating the call as
                ' successful.
                RaiseEvent EmailComplianceBuyDataErrorsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns one String. The proxy neither parses nor checks the
        ''' content, which is whatever the server sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorGeographicAreaMode", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorGeographicAreaMode() As String
            ' New Object(-1) {} has an upper bound of minus one, so it is a zero-length array that
            ' matches the empty parameter list.
            Dim results() As Object = Me.Invoke("GetVendorGeographicAreaMode", New Object(-1) {})
            ' Invoke puts the return value first and any out values after it, so element zero is
            ' the String. If that element is Nothing, CType returns Nothing instead of throwing,
            ' so callers may receive a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same empty argument array. The String is only available through
        ''' EndGetVendorGeographicAreaMode.
        ''' </summary>
        Public Function BeginGetVendorGeographicAreaMode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorGeographicAreaMode", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorGeographicAreaMode(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns an array shaped like Invoke's, blocking if the call is still
            ' running and rethrowing a failed call's exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the read with no userState.
        ''' </summary>
        Public Overloads Sub GetVendorGeographicAreaModeAsync()
            Me.GetVendorGeographicAreaModeAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVendorGeographicAreaModeAsync(ByVal userState As Object)
            ' Same lazy, once-per-instance delegate setup as the other Async methods.
            If (Me.GetVendorGeographicAreaModeOperationCompleted Is Nothing) Then
                Me.GetVendorGeographicAreaModeOperationCompleted = AddressOf Me.OnGetVendorGeographicAreaModeOperationCompleted
            End If
            ' The String result arrives in the completed event's arguments rather than as a return
            ' value.
            Me.InvokeAsync("GetVendorGeographicAreaMode", New Object(-1) {}, Me.GetVendorGeographicAreaModeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorGeographicAreaModeOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned string is discarded.
            If (Not (Me.GetVendorGeographicAreaModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the email handler, this one also passes invokeArgs.Results, so the event
                ' arguments can carry the returned String. Handlers should test Error and
                ' Cancelled before using it.
                RaiseEvent GetVendorGeographicAreaModeCompleted(Me, New GetVendorGeographicAreaModeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one VendorGeographicAreaMode object, which the XML serializer writes out. This
        ''' proxy does no checking of areaMode and returns the server's reply string unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorGeographicAreaMode", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorGeographicAreaMode(ByVal areaMode As VendorGeographicAreaMode) As String
            ' The position of each argument in this array must follow the method signature,
            ' because the serializer maps array positions to parameter elements.
            Dim results() As Object = Me.Invoke("SaveVendorGeographicAreaMode", New Object() {areaMode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once. Pass the returned IAsyncResult to EndSaveVendorGeographicAreaMode to
        ''' get the reply string or the call's exception.
        ''' </summary>
        Public Function BeginSaveVendorGeographicAreaMode(ByVal areaMode As VendorGeographicAreaMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorGeographicAreaMode", New Object() {areaMode}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorGeographicAreaMode(ByVal asyncResult As System.IAsyncResult) As String
            ' Element zero of EndInvoke's array is the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveVendorGeographicAreaModeAsync(ByVal areaMode As VendorGeographicAreaMode)
            Me.SaveVendorGeographicAreaModeAsync(areaMode, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorGeographicAreaModeAsync(ByVal areaMode As VendorGeographicAreaMode, ByVal userState As Object)
            ' Builds the completion delegate once, on the first async save.
            If (Me.SaveVendorGeographicAreaModeOperationCompleted Is Nothing) Then
                Me.SaveVendorGeographicAreaModeOperationCompleted = AddressOf Me.OnSaveVendorGeographicAreaModeOperationCompleted
            End If
            ' areaMode is the only argument, and the reply reaches
            ' SaveVendorGeographicAreaModeCompleted.
            Me.InvokeAsync("SaveVendorGeographicAreaMode", New Object() {areaMode}, Me.SaveVendorGeographicAreaModeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorGeographicAreaModeOperationCompleted(ByVal arg As Object)
            ' No handler attached means the save's outcome, success or failure, goes unreported.
            If (Not (Me.SaveVendorGeographicAreaModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply string. Error is set instead when the save failed on the
                ' wire or at the server.
                RaiseEvent SaveVendorGeographicAreaModeCompleted(Me, New SaveVendorGeographicAreaModeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The areas come back as one String rather than a typed object, so any parsing is left to
        ''' the caller.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorGeographicalAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorGeographicalAreas() As String
            ' No arguments, so a zero-length array is sent.
            Dim results() As Object = Me.Invoke("GetVendorGeographicalAreas", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the areas read. Pair it with EndGetVendorGeographicalAreas.
        ''' </summary>
        Public Function BeginGetVendorGeographicalAreas(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorGeographicalAreas", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorGeographicalAreas(ByVal asyncResult As System.IAsyncResult) As String
            ' A failure of the call is raised here, not in BeginGetVendorGeographicalAreas.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVendorGeographicalAreasAsync()
            Me.GetVendorGeographicalAreasAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVendorGeographicalAreasAsync(ByVal userState As Object)
            ' The delegate field is set only if still empty, so repeated calls share one delegate.
            If (Me.GetVendorGeographicalAreasOperationCompleted Is Nothing) Then
                Me.GetVendorGeographicalAreasOperationCompleted = AddressOf Me.OnGetVendorGeographicalAreasOperationCompleted
            End If
            ' Completion goes to OnGetVendorGeographicalAreasOperationCompleted on the captured
            ' context.
            Me.InvokeAsync("GetVendorGeographicalAreas", New Object(-1) {}, Me.GetVendorGeographicalAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorGeographicalAreasOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody listens.
            If (Not (Me.GetVendorGeographicalAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the area string for the event's arguments.
                RaiseEvent GetVendorGeographicalAreasCompleted(Me, New GetVendorGeographicalAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole DataSet is serialized into the request, so its size drives the message size.
        ''' Which tables and rows the server uses is not decided here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorGeographicalAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorGeographicalAreas(ByVal ds As System.Data.DataSet) As String
            ' The DataSet is the only element of the argument array.
            Dim results() As Object = Me.Invoke("SaveVendorGeographicalAreas", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The DataSet is serialized while the request is written, so it should not be changed
        ''' until the call completes.
        ''' </summary>
        Public Function BeginSaveVendorGeographicalAreas(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorGeographicalAreas", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorGeographicalAreas(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the server's reply to the areas save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveVendorGeographicalAreasAsync(ByVal ds As System.Data.DataSet)
            Me.SaveVendorGeographicalAreasAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorGeographicalAreasAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate.
            If (Me.SaveVendorGeographicalAreasOperationCompleted Is Nothing) Then
                Me.SaveVendorGeographicalAreasOperationCompleted = AddressOf Me.OnSaveVendorGeographicalAreasOperationCompleted
            End If
            ' The reply string is delivered through SaveVendorGeographicalAreasCompleted.
            Me.InvokeAsync("SaveVendorGeographicalAreas", New Object() {ds}, Me.SaveVendorGeographicalAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorGeographicalAreasOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed save is not reported anywhere.
            If (Not (Me.SaveVendorGeographicalAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error before reading the reply from Results.
                RaiseEvent SaveVendorGeographicalAreasCompleted(Me, New SaveVendorGeographicalAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' excludingAreaId is an Integer, so it is always sent with a value. Zero is transmitted
        ''' like any other number, and its meaning is left to the server.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorsWithAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendorsWithAreas(ByVal excludingAreaId As Integer) As String
            ' The boxed Integer is the only argument element.
            Dim results() As Object = Me.Invoke("GetAllVendorsWithAreas", New Object() {excludingAreaId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form carrying the same single Integer.
        ''' </summary>
        Public Function BeginGetAllVendorsWithAreas(ByVal excludingAreaId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllVendorsWithAreas", New Object() {excludingAreaId}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendorsWithAreas(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply is in if the call has not finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAllVendorsWithAreasAsync(ByVal excludingAreaId As Integer)
            Me.GetAllVendorsWithAreasAsync(excludingAreaId, Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendorsWithAreasAsync(ByVal excludingAreaId As Integer, ByVal userState As Object)
            ' One delegate per proxy instance, made on first use.
            If (Me.GetAllVendorsWithAreasOperationCompleted Is Nothing) Then
                Me.GetAllVendorsWithAreasOperationCompleted = AddressOf Me.OnGetAllVendorsWithAreasOperationCompleted
            End If
            ' The Integer is boxed into the argument array just as in the blocking call.
            Me.InvokeAsync("GetAllVendorsWithAreas", New Object() {excludingAreaId}, Me.GetAllVendorsWithAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorsWithAreasOperationCompleted(ByVal arg As Object)
            ' Results are dropped when no handler is attached.
            If (Not (Me.GetAllVendorsWithAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the String result through Results alongside the error and cancel state.
                RaiseEvent GetAllVendorsWithAreasCompleted(Me, New GetAllVendorsWithAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single Integer areaId and returns the server's String as is. No range check is
        ''' made here.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSelectedVendorWithArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSelectedVendorWithArea(ByVal areaId As Integer) As String
            ' The areaId element is the only argument.
            Dim results() As Object = Me.Invoke("GetSelectedVendorWithArea", New Object() {areaId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns immediately. The reply is read with EndGetSelectedVendorWithArea.
        ''' </summary>
        Public Function BeginGetSelectedVendorWithArea(ByVal areaId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSelectedVendorWithArea", New Object() {areaId}, callback, asyncState)
        End Function
        
        Public Function EndGetSelectedVendorWithArea(ByVal asyncResult As System.IAsyncResult) As String
            ' Element zero is the String reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSelectedVendorWithAreaAsync(ByVal areaId As Integer)
            Me.GetSelectedVendorWithAreaAsync(areaId, Nothing)
        End Sub
        
        Public Overloads Sub GetSelectedVendorWithAreaAsync(ByVal areaId As Integer, ByVal userState As Object)
            ' Builds the completion delegate only once.
            If (Me.GetSelectedVendorWithAreaOperationCompleted Is Nothing) Then
                Me.GetSelectedVendorWithAreaOperationCompleted = AddressOf Me.OnGetSelectedVendorWithAreaOperationCompleted
            End If
            ' Reports through GetSelectedVendorWithAreaCompleted.
            Me.InvokeAsync("GetSelectedVendorWithArea", New Object() {areaId}, Me.GetSelectedVendorWithAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSelectedVendorWithAreaOperationCompleted(ByVal arg As Object)
            ' Nothing happens when the event has no subscribers.
            If (Not (Me.GetSelectedVendorWithAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned String travels in Results.
                RaiseEvent GetSelectedVendorWithAreaCompleted(Me, New GetSelectedVendorWithAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DataSet of vendor-area data in one request and returns the server's reply
        ''' string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorsWithAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorsWithAreas(ByVal ds As System.Data.DataSet) As String
            ' A one-element array holding the DataSet.
            Dim results() As Object = Me.Invoke("SaveVendorsWithAreas", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Leave ds unchanged until the call completes, since it is serialized when the request is
        ''' written.
        ''' </summary>
        Public Function BeginSaveVendorsWithAreas(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorsWithAreas", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorsWithAreas(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows the save's exception if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveVendorsWithAreasAsync(ByVal ds As System.Data.DataSet)
            Me.SaveVendorsWithAreasAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorsWithAreasAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Shared delegate, created on the first async save.
            If (Me.SaveVendorsWithAreasOperationCompleted Is Nothing) Then
                Me.SaveVendorsWithAreasOperationCompleted = AddressOf Me.OnSaveVendorsWithAreasOperationCompleted
            End If
            ' The reply reaches SaveVendorsWithAreasCompleted on the captured context.
            Me.InvokeAsync("SaveVendorsWithAreas", New Object() {ds}, Me.SaveVendorsWithAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorsWithAreasOperationCompleted(ByVal arg As Object)
            ' Outcome is lost when no handler is attached.
            If (Not (Me.SaveVendorsWithAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error before trusting the reply in Results.
                RaiseEvent SaveVendorsWithAreasCompleted(Me, New SaveVendorsWithAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the monitoring vendor list as a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForMonitoring", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorsForMonitoring() As String
            ' Empty argument list.
            Dim results() As Object = Me.Invoke("GetVendorsForMonitoring", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Finish it with EndGetVendorsForMonitoring.
        ''' </summary>
        Public Function BeginGetVendorsForMonitoring(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorsForMonitoring", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorsForMonitoring(ByVal asyncResult As System.IAsyncResult) As String
            ' Same result layout as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVendorsForMonitoringAsync()
            Me.GetVendorsForMonitoringAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVendorsForMonitoringAsync(ByVal userState As Object)
            ' Created once, reused afterwards.
            If (Me.GetVendorsForMonitoringOperationCompleted Is Nothing) Then
                Me.GetVendorsForMonitoringOperationCompleted = AddressOf Me.OnGetVendorsForMonitoringOperationCompleted
            End If
            ' Completion runs OnGetVendorsForMonitoringOperationCompleted.
            Me.InvokeAsync("GetVendorsForMonitoring", New Object(-1) {}, Me.GetVendorsForMonitoringOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsForMonitoringOperationCompleted(ByVal arg As Object)
            ' No listener, no event.
            If (Not (Me.GetVendorsForMonitoringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the String list.
                RaiseEvent GetVendorsForMonitoringCompleted(Me, New GetVendorsForMonitoringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the monitoring resources as a single String.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonitoringResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorMonitoringResources() As String
            ' No arguments are sent.
            Dim results() As Object = Me.Invoke("GetVendorMonitoringResources", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair with EndGetVendorMonitoringResources.
        ''' </summary>
        Public Function BeginGetVendorMonitoringResources(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorMonitoringResources", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorMonitoringResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call is still in progress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVendorMonitoringResourcesAsync()
            Me.GetVendorMonitoringResourcesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVendorMonitoringResourcesAsync(ByVal userState As Object)
            ' Lazy delegate creation as elsewhere.
            If (Me.GetVendorMonitoringResourcesOperationCompleted Is Nothing) Then
                Me.GetVendorMonitoringResourcesOperationCompleted = AddressOf Me.OnGetVendorMonitoringResourcesOperationCompleted
            End If
            ' Reply is delivered through GetVendorMonitoringResourcesCompleted.
            Me.InvokeAsync("GetVendorMonitoringResources", New Object(-1) {}, Me.GetVendorMonitoringResourcesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonitoringResourcesOperationCompleted(ByVal arg As Object)
            ' Skipped when nothing is subscribed.
            If (Not (Me.GetVendorMonitoringResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The resources String is passed in Results.
                RaiseEvent GetVendorMonitoringResourcesCompleted(Me, New GetVendorMonitoringResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two strings: the schedule as XML text and the modifying user's id. The serializer
        ''' escapes the XML as ordinary string content rather than embedding it as markup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduledMonitoringVisits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveScheduledMonitoringVisits(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String) As String
            ' Array order follows the signature, schedule first and user id second. Swapping them
            ' would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveScheduledMonitoringVisits(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-argument order as the blocking call.
            Return Me.BeginInvoke("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId}, callback, asyncState)
        End Function
        
        Public Function EndSaveScheduledMonitoringVisits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's reply to the schedule save.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveScheduledMonitoringVisitsAsync(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String)
            ' Forwards both strings with Nothing as userState.
            Me.SaveScheduledMonitoringVisitsAsync(pMonitoringVisitScheduleXML, pModifyUserId, Nothing)
        End Sub
        
        Public Overloads Sub SaveScheduledMonitoringVisitsAsync(ByVal pMonitoringVisitScheduleXML As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' One completion delegate per proxy instance.
            If (Me.SaveScheduledMonitoringVisitsOperationCompleted Is Nothing) Then
                Me.SaveScheduledMonitoringVisitsOperationCompleted = AddressOf Me.OnSaveScheduledMonitoringVisitsOperationCompleted
            End If
            ' Both strings are sent in signature order, and the reply reaches
            ' SaveScheduledMonitoringVisitsCompleted.
            Me.InvokeAsync("SaveScheduledMonitoringVisits", New Object() {pMonitoringVisitScheduleXML, pModifyUserId}, Me.SaveScheduledMonitoringVisitsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledMonitoringVisitsOperationCompleted(ByVal arg As Object)
            ' Without a handler, a failed schedule save is never reported.
            If (Not (Me.SaveScheduledMonitoringVisitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the reply, while Error and Cancelled tell whether it can be
                ' used.
                RaiseEvent SaveScheduledMonitoringVisitsCompleted(Me, New SaveScheduledMonitoringVisitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
