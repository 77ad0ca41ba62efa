' Wraps a remote vendor SOAP service as a client proxy and defines the XML-serializable types and
' completion-argument types that travel with it. Each remote operation can be called in up to
' three ways: a blocking Invoke call, a Begin/End pair built on IAsyncResult, or an event-based
' Async call whose private completion callback raises a public Completed event. The only state the
' proxy methods share is one cached SendOrPostCallback per operation, created on the first Async
' call and reused after that. The data classes form a MustInherit hierarchy whose XmlInclude
' attributes let the serializer write and read derived types wherever a base type is declared.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate passed to InvokeAsync for the event-based path. It stays Nothing
        ''' until the first GetFirstDenialLetterReturnedAsync call. Every later call reuses it, so
        ''' only one delegate is allocated per proxy instance, not one per request.
        ''' </summary>
        Private GetFirstDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for GetSecondDenialLetterReturnedAsync. It is assigned lazily
        ''' on the first call in the same way as the field above.
        ''' </summary>
        Private GetSecondDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for SaveSecondDenialLetterReturnedAsync. It is assigned
        ''' lazily on the first call.
        ''' </summary>
        Private SaveSecondDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for SaveFirstDenialLetterReturnedAsync. It is assigned lazily
        ''' on the first call.
        ''' </summary>
        Private SaveFirstDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion delegate for GetApplicationReceivedAsync. It is assigned lazily on the
        ''' first call.
        ''' </summary>
        Private GetApplicationReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts the remote call without blocking and returns at once. The string passed to
        ''' BeginInvoke must match the operation name the proxy maps to a SOAP action, and the
        ''' values in the argument array must follow the remote parameter order. The returned
        ''' IAsyncResult must later be handed to EndGetFirstDenialLetterReturned to get the answer
        ''' or the failure.
        ''' </summary>
        Public Function BeginGetFirstDenialLetterReturned(ByVal firstDenialLetterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks if the call has not finished yet and rethrows any transport or SOAP
        ''' fault raised during the call. Element 0 of the result array holds the operation's return
        ''' value. It is cast to String, so a missing return value comes back as Nothing.
        ''' </summary>
        Public Function EndGetFirstDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. The completion event then reports
        ''' Nothing as UserState, so callers that start several requests at once cannot tell the
        ''' completions apart by state.
        ''' </summary>
        Public Overloads Sub GetFirstDenialLetterReturnedAsync(ByVal firstDenialLetterId As Integer)
            Me.GetFirstDenialLetterReturnedAsync(firstDenialLetterId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the callback on first use, then queues the request through InvokeAsync. The base
        ''' protocol runs the callback when the response, a failure or a cancellation arrives. Under
        ''' the event-based async pattern, the callback is posted to the synchronization context
        ''' that was current when this method was called.
        ''' </summary>
        Public Overloads Sub GetFirstDenialLetterReturnedAsync(ByVal firstDenialLetterId As Integer, ByVal userState As Object)
            If (Me.GetFirstDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.GetFirstDenialLetterReturnedOperationCompleted = AddressOf Me.OnGetFirstDenialLetterReturnedOperationCompleted
            End If
            Me.InvokeAsync("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId}, Me.GetFirstDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call completes. If no handler is attached to the event, the result,
        ''' including any error, is dropped silently. Otherwise the untyped InvokeCompletedEventArgs
        ''' is repackaged, with its results, error, cancelled flag and userState, into the
        ''' operation's typed event args before the event is raised.
        ''' </summary>
        Private Sub OnGetFirstDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            ' In Visual Basic, the hidden backing field of an event is named after the event with
            ' "Event" appended. Testing it for Nothing is how the code checks whether any handler
            ' is subscribed.
            If (Not (Me.GetFirstDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFirstDenialLetterReturnedCompleted(Me, New GetFirstDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAP action, the request and response namespaces, and the
        ''' document/literal wrapped style. In that style the parameters are sent inside one element
        ''' named after the operation, so these strings must match the service exactly or it will
        ''' reject the call. CompressionSoapExtension adds that extension to this method's message
        ''' processing only.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSecondDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetSecondDenialLetterReturned(ByVal secondDenialLetterId As Integer) As String
            ' Synchronous call that blocks the calling thread until the response arrives. Faults
            ' and network errors surface here as exceptions. The single return value is in element
            ' 0 of the results.
            Dim results() As Object = Me.Invoke("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the same operation. It is paired with
        ''' EndGetSecondDenialLetterReturned, which must receive the IAsyncResult returned here.
        ''' </summary>
        Public Function BeginGetSecondDenialLetterReturned(ByVal secondDenialLetterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the string result of a call begun with BeginGetSecondDenialLetterReturned. It
        ''' rethrows any failure from that call.
        ''' </summary>
        Public Function EndGetSecondDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no userState, so completions cannot be told apart by
        ''' state.
        ''' </summary>
        Public Overloads Sub GetSecondDenialLetterReturnedAsync(ByVal secondDenialLetterId As Integer)
            Me.GetSecondDenialLetterReturnedAsync(secondDenialLetterId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-binding and InvokeAsync sequence as the other Async methods, scoped to the
        ''' second-letter lookup.
        ''' </summary>
        Public Overloads Sub GetSecondDenialLetterReturnedAsync(ByVal secondDenialLetterId As Integer, ByVal userState As Object)
            If (Me.GetSecondDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.GetSecondDenialLetterReturnedOperationCompleted = AddressOf Me.OnGetSecondDenialLetterReturnedOperationCompleted
            End If
            Me.InvokeAsync("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId}, Me.GetSecondDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetSecondDenialLetterReturnedCompleted only when a handler is attached. Otherwise
        ''' the outcome is discarded.
        ''' </summary>
        Private Sub OnGetSecondDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSecondDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSecondDenialLetterReturnedCompleted(Me, New GetSecondDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Defines the SOAP action and namespaces for the second-letter save. With wrapped style,
        ''' the parameter names below become the element names on the wire, so renaming a parameter
        ''' changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSecondDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveSecondDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String) As String
            ' Arguments are sent in the order startDate, parentId, isEvent, XML text. The XML
            ' payload is a String parameter, so the serializer escapes it as element text rather
            ' than embedding it as child elements. The service's reply comes back as a string in
            ' element 0.
            Dim results() As Object = Me.Invoke("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the save without blocking. The four values must be in the same order as in the
        ''' synchronous method.
        ''' </summary>
        Public Function BeginSaveSecondDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a save started with BeginSaveSecondDenialLetterReturned. It returns the
        ''' service's string reply or rethrows the call's failure.
        ''' </summary>
        Public Function EndSaveSecondDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState that forwards to the full version.
        ''' </summary>
        Public Overloads Sub SaveSecondDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String)
            Me.SaveSecondDenialLetterReturnedAsync(startDate, parentId, isEvent, secondDenialLetterReturnedXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the save's completion delegate on first use, then queues the call. The same
        ''' four-value argument order applies.
        ''' </summary>
        Public Overloads Sub SaveSecondDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String, ByVal userState As Object)
            If (Me.SaveSecondDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.SaveSecondDenialLetterReturnedOperationCompleted = AddressOf Me.OnSaveSecondDenialLetterReturnedOperationCompleted
            End If
            Me.InvokeAsync("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml}, Me.SaveSecondDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveSecondDenialLetterReturnedCompleted only if someone subscribed. Errors are
        ''' carried in the event args rather than thrown here.
        ''' </summary>
        Private Sub OnSaveSecondDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSecondDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSecondDenialLetterReturnedCompleted(Me, New SaveSecondDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP settings for the first-letter save, using the same document/literal wrapped
        ''' contract as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFirstDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveFirstDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String) As String
            ' The last parameter's name is used as the wrapped element name in the request, so it
            ' must stay spelled exactly as the service expects. Arguments go in the order date,
            ' parent id, event flag, payload string.
            Dim results() As Object = Me.Invoke("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the first-letter save. It returns the handle that
        ''' EndSaveFirstDenialLetterReturned consumes.
        ''' </summary>
        Public Function BeginSaveFirstDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the first-letter save finishes, then returns the reply string or rethrows
        ''' the failure.
        ''' </summary>
        Public Function EndSaveFirstDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState that forwards with Nothing.
        ''' </summary>
        Public Overloads Sub SaveFirstDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String)
            Me.SaveFirstDenialLetterReturnedAsync(startDate, parentId, isEvent, firstDeniaLetterReturned, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion callback and queues the first-letter save through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub SaveFirstDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal firstDeniaLetterReturned As String, ByVal userState As Object)
            If (Me.SaveFirstDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.SaveFirstDenialLetterReturnedOperationCompleted = AddressOf Me.OnSaveFirstDenialLetterReturnedOperationCompleted
            End If
            Me.InvokeAsync("SaveFirstDenialLetterReturned", New Object() {startDate, parentId, isEvent, firstDeniaLetterReturned}, Me.SaveFirstDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Packages the raw completion into SaveFirstDenialLetterReturnedCompletedEventArgs and
        ''' raises the event, but only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveFirstDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFirstDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFirstDenialLetterReturnedCompleted(Me, New SaveFirstDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP mapping for the application lookup. It shares the namespace and wrapped literal
        ''' style used by every other operation in this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetApplicationReceived", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetApplicationReceived(ByVal applicationId As Integer) As String
            ' Blocking lookup by applicationId. Element 0 is the string reply, and it is Nothing
            ' if the service returned none.
            Dim results() As Object = Me.Invoke("GetApplicationReceived", New Object() {applicationId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the application lookup. Pair it with EndGetApplicationReceived.
        ''' </summary>
        Public Function BeginGetApplicationReceived(ByVal applicationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetApplicationReceived", New Object() {applicationId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and returns the lookup result, or rethrows the failure captured during the
        ''' call.
        ''' </summary>
        Public Function EndGetApplicationReceived(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState for the application lookup.
        ''' </summary>
        Public Overloads Sub GetApplicationReceivedAsync(ByVal applicationId As Integer)
            Me.GetApplicationReceivedAsync(applicationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds OnGetApplicationReceivedOperationCompleted on first use, then queues the lookup.
        ''' </summary>
        Public Overloads Sub GetApplicationReceivedAsync(ByVal applicationId As Integer, ByVal userState As Object)
            If (Me.GetApplicationReceivedOperationCompleted Is Nothing) Then
                Me.GetApplicationReceivedOperationCompleted = AddressOf Me.OnGetApplicationReceivedOperationCompleted
            End If
            Me.InvokeAsync("GetApplicationReceived", New Object() {applicationId}, Me.GetApplicationReceivedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetApplicationReceivedCompleted with typed args when subscribed. Otherwise the
        ''' completion is ignored.
        ''' </summary>
        Private Sub OnGetApplicationReceivedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetApplicationReceivedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetApplicationReceivedCompleted(Me, New GetApplicationReceivedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Re-exposes the base CancelAsync on this class and forwards to it unchanged. The base
        ''' looks up a pending event-based call by the same userState object that was passed to the
        ''' Async method.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when the URL's host equals localhost, compared without regard to case,
        ''' and its port is 1024 or higher. For example, localhost on port 8080 gives True, while
        ''' localhost on port 80, or any other host on port 8080, gives False. Nothing returns False
        ''' before parsing. A relative or malformed string makes the Uri constructor throw instead
        ''' of returning False.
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
        
        ''' <summary>
        ''' Raised from OnGetFirstDenialLetterReturnedOperationCompleted. Subscribe before calling
        ''' the Async method, because the callback checks for handlers only when the call completes.
        ''' </summary>
        Public Event GetFirstDenialLetterReturnedCompleted As GetFirstDenialLetterReturnedCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetSecondDenialLetterReturnedOperationCompleted after a
        ''' GetSecondDenialLetterReturnedAsync call finishes.
        ''' </summary>
        Public Event GetSecondDenialLetterReturnedCompleted As GetSecondDenialLetterReturnedCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnSaveSecondDenialLetterReturnedOperationCompleted after a
        ''' SaveSecondDenialLetterReturnedAsync call finishes.
        ''' </summary>
        Public Event SaveSecondDenialLetterReturnedCompleted As SaveSecondDenialLetterReturnedCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnSaveFirstDenialLetterReturnedOperationCompleted after a
        ''' SaveFirstDenialLetterReturnedAsync call finishes.
        ''' </summary>
        Public Event SaveFirstDenialLetterReturnedCompleted As SaveFirstDenialLetterReturnedCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetApplicationReceivedOperationCompleted after a
        ''' GetApplicationReceivedAsync call finishes.
        ''' </summary>
        Public Event GetApplicationReceivedCompleted As GetApplicationReceivedCompletedEventHandler
    End Class
    
    ''' <summary>
    ''' Serializable record pairing a property name with its original and new values. Both values
    ''' are typed Object, so XmlSerializer writes each with an xsi:type. Values of types it does not
    ''' know from this assembly's XmlInclude list or the built-in primitives cannot be serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class FieldValue
        
        Private propertyNameField As String
        
        Private originalValueField As Object
        
        Private newValueField As Object
        
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
            End Set
        End Property
        
        Public Property OriginalValue() As Object
            Get
                Return Me.originalValueField
            End Get
            Set
                Me.originalValueField = value
            End Set
        End Property
        
        Public Property NewValue() As Object
            Get
                Return Me.newValueField
            End Get
            Set
                Me.newValueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Serializable record of one rule outcome: a level, a message, an error code and a free-form
    ''' tag. Instances are carried in BusinessObjectBase.BrokenRules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class Rule
        
        Private levelField As LevelTypeEnum
        
        Private messageField As String
        
        Private errorCodeField As String
        
        Private tagField As String
        
        ''' <summary>
        ''' Level is a value type, so XmlSerializer always writes it. An unset Rule sends the enum's
        ''' default member.
        ''' </summary>
        Public Property Level() As LevelTypeEnum
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        Public Property Tag() As String
            Get
                Return Me.tagField
            End Get
            Set
                Me.tagField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the serializable business-object hierarchy. The XmlInclude list names every derived
    ''' class, so the serializer can write and read them where this base type is declared. A new
    ''' subclass must be added here as well, or serialization fails on it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BusinessObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Abuse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MonitoringArea))>  _
    Public MustInherit Class BusinessObjectBase
        
        ''' <summary>
        ''' Array of broken rules. It stays Nothing when the incoming XML has no element for it, so
        ''' callers must handle both Nothing and an empty array.
        ''' </summary>
        Private brokenRulesField() As Rule
        
        Public Property BrokenRules() As Rule()
            Get
                Return Me.brokenRulesField
            End Get
            Set
                Me.brokenRulesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Intermediate MustInherit layer that adds the FieldValues array to the broken-rules list. It
    ''' repeats the XmlInclude entries for its own subclasses, so they also serialize where
    ''' BusinessObject is the declared type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Abuse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MonitoringArea))>  _
    Public MustInherit Class BusinessObject
        Inherits BusinessObjectBase
        
        ''' <summary>
        ''' FieldValue entries attached to the object. Like BrokenRules, it is Nothing when absent
        ''' from the XML.
        ''' </summary>
        Private fieldValuesField() As FieldValue
        
        Public Property FieldValues() As FieldValue()
            Get
                Return Me.fieldValuesField
            End Get
            Set
                Me.fieldValuesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Serializable monitoring-area record with flags, audit fields and identifiers. None of its
    ''' value-type members have Specified companions, so XmlSerializer always emits them. An Integer
    ''' that was never set goes out as 0, a Boolean as False and a Date as Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class MonitoringArea
        Inherits BusinessObject
        
        Private monitoringVisitIdField As Integer
        
        Private descriptionCodeField As String
        
        Private descriptionField As String
        
        Private isResultsOkField As Boolean
        
        Private isAbuseNotedField As Boolean
        
        Private isTechinicalAssistanceGivenField As Boolean
        
        Private isNotAuditedField As Boolean
        
        Private isCommentsGivenField As Boolean
        
        Private isOutcomeDescribedField As Boolean
        
        Private isOutcomeObservedField As Boolean
        
        Private createUserIdField As String
        
        Private createDateField As Date
        
        Private modifyUserIdField As String
        
        Private modifyDateField As Date
        
        ''' <summary>
        ''' Short limits sanction points to the range -32768 to 32767. A larger value in incoming
        ''' XML fails deserialization.
        ''' </summary>
        Private sanctionPointsField As Short
        
        Private violationIdField As Integer
        
        Private violationFoundField As Boolean
        
        Private abuseIdField As Integer
        
        Private sortValueField As Integer
        
        Public Property MonitoringVisitId() As Integer
            Get
                Return Me.monitoringVisitIdField
            End Get
            Set
                Me.monitoringVisitIdField = value
            End Set
        End Property
        
        Public Property DescriptionCode() As String
            Get
                Return Me.descriptionCodeField
            End Get
            Set
                Me.descriptionCodeField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property IsResultsOk() As Boolean
            Get
                Return Me.isResultsOkField
            End Get
            Set
                Me.isResultsOkField = value
            End Set
        End Property
        
        Public Property IsAbuseNoted() As Boolean
            Get
                Return Me.isAbuseNotedField
            End Get
            Set
                Me.isAbuseNotedField = value
            End Set
        End Property
        
        Public Property IsTechinicalAssistanceGiven() As Boolean
            Get
                Return Me.isTechinicalAssistanceGivenField
            End Get
            Set
                Me.isTechinicalAssistanceGivenField = value
            End Set
        End Property
        
        Public Property IsNotAudited() As Boolean
            Get
                Return Me.isNotAuditedField
            End Get
            Set
                Me.isNotAuditedField = value
            End Set
        End Property
        
        Public Property IsCommentsGiven() As Boolean
            Get
                Return Me.isCommentsGivenField
            End Get
            Set
                Me.isCommentsGivenField = value
            End Set
        End Property
        
        Public Property IsOutcomeDescribed() As Boolean
            Get
                Return Me.isOutcomeDescribedField
            End Get
            Set
                Me.isOutcomeDescribedField = value
            End Set
        End Property
        
        Public Property IsOutcomeObserved() As Boolean
            Get
                Return Me.isOutcomeObservedField
            End Get
            Set
                Me.isOutcomeObservedField = value
            End Set
        End Property
        
        Public Property CreateUserId() As String
            Get
                Return Me.createUserIdField
            End Get
            Set
                Me.createUserIdField = value
            End Set
        End Property
        
        Public Property CreateDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        Public Property ModifyUserId() As String
            Get
                Return Me.modifyUserIdField
            End Get
            Set
                Me.modifyUserIdField = value
            End Set
        End Property
        
        Public Property ModifyDate() As Date
            Get
                Return Me.modifyDateField
            End Get
            Set
                Me.modifyDateField = value
            End Set
        End Property
        
        Public Property SanctionPoints() As Short
            Get
                Return Me.sanctionPointsField
            End Get
            Set
                Me.sanctionPointsField = value
            End Set
        End Property
        
        Public Property ViolationId() As Integer
            Get
                Return Me.violationIdField
            End Get
            Set
                Me.violationIdField = value
            End Set
        End Property
        
        Public Property ViolationFound() As Boolean
            Get
                Return Me.violationFoundField
            End Get
            Set
                Me.violationFoundField = value
            End Set
        End Property
        
        Public Property AbuseId() As Integer
            Get
                Return Me.abuseIdField
            End Get
            Set
                Me.abuseIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain integer with no ordering logic in this class. Any sorting by it happens in the
        ''' code that consumes these records.
        ''' </summary>
        Public Property SortValue() As Integer
            Get
                Return Me.sortValueField
            End Get
            Set
                Me.sortValueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Serializable abuse record. AbuseId is an Integer, while the vendor and monitor-area
    ''' identifiers are Strings. The create and modify dates are written even when unset, as
    ''' Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class Abuse
        Inherits BusinessObject
        
        Private abuseIdField As Integer
        
        Private vendorIdField As String
        
        ''' <summary>
        ''' The identifier is a String here, so it is serialized as text rather than validated as a
        ''' number.
        ''' </summary>
        Private monitorAreaIDField As String
        
        Private createUserIdField As String
        
        Private createDateField As Date
        
        Private modifyUserIdField As String
        
        Private modifyDateField As Date
        
        Public Property AbuseId() As Integer
            Get
                Return Me.abuseIdField
            End Get
            Set
                Me.abuseIdField = value
            End Set
        End Property
        
        Public Property VendorId() As String
            Get
                Return Me.vendorIdField
            End Get
            Set
                Me.vendorIdField = value
            End Set
        End Property
        
        Public Property MonitorAreaID() As String
            Get
                Return Me.monitorAreaIDField
            End Get
            Set
                Me.monitorAreaIDField = value
            End Set
        End Property
        
        Public Property CreateUserId() As String
            Get
                Return Me.createUserIdField
            End Get
            Set
                Me.createUserIdField = value
            End Set
        End Property
        
        Public Property CreateDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        Public Property ModifyUserId() As String
            Get
                Return Me.modifyUserIdField
            End Get
            Set
                Me.modifyUserIdField = value
            End Set
        End Property
        
        Public Property ModifyDate() As Date
            Get
                Return Me.modifyDateField
            End Get
            Set
                Me.modifyDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for an operation whose result is a DataSet. The constructor is Friend, so
    ''' only code in this assembly creates instances. The raw results array is stored as given and
    ''' read only through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContractPeriodDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs first. If the call failed, it throws a
        ''' TargetInvocationException wrapping Error, and if the call was cancelled it throws
        ''' InvalidOperationException. Only after a successful completion is element 0 cast to
        ''' DataSet.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the class above: it keeps the raw results and exposes element 0 as a DataSet
    ''' once success is confirmed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NeedToBeReissuedVendorStampsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws for a failed or cancelled call before any cast is attempted. Otherwise it returns
        ''' element 0 as a DataSet.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DataSet-returning completion args. Result guards with RaiseExceptionIfNecessary before
    ''' reading element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventsandActivitiesCompletedEventArgs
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
    ''' Completion args whose Result is a String rather than a DataSet. The same error and cancel
    ''' checks apply before the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventByFollowUpActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast to String yields Nothing when the service returned no value, rather than
        ''' throwing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DataSet-returning completion args, built only from within this assembly through the Friend
    ''' constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventLogSubTabsCompletedEventArgs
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
    ''' DataSet-returning completion args. Reading Result after a failed call throws instead of
    ''' returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllEventsFollowupsCompletedEventArgs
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
    ''' DataSet-returning completion args following the same check-then-cast sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSubTabEventsFollowupsCompletedEventArgs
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
    ''' String-returning completion args. Result throws for an error or a cancellation and otherwise
    ''' returns element 0 as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MoveFollowupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
