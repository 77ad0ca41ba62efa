' Client-side SOAP proxy members for a vendor web service's training, violation and sanction
' operations; each one sends its arguments as document/literal wrapped XML and returns the single
' string the service sends back. Most operations come in four forms, and all of them rely on the
' inherited SoapHttpClientProtocol plumbing: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, and two event-based Async overloads through InvokeAsync. On
' the event-based path each operation keeps a completion delegate field that is filled on the
' first Async call and reused afterwards. Its handler repackages the base class's
' InvokeCompletedEventArgs into an event specific to that operation. Each Begin call must be
' paired with its End call on the returned IAsyncResult, while Async callers learn the outcome
' only through the matching Completed event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action URI and both namespaces must match the service's WSDL exactly, because
        ''' the server dispatches on the action and on element names. The Localhost host here only
        ''' names the XML namespace; the request itself goes to whatever Url the proxy holds.
        ''' CompressionSoapExtensionAttribute adds its SOAP extension to this operation's message
        ''' processing. Because the extension is found through the operation name, it also applies
        ''' to the Begin and Async forms.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveReturnedComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveReturnedComplianceBuy(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean) As String
            ' Invoke matches the array to this method's parameter list by position, so the array
            ' order must follow the signature. A mismatch puts a value under another parameter's
            ' element or makes serialization fail. startDate is sent as an xs:dateTime.
            ' returnedComplianceBuyXml is sent as escaped text inside its element, not as nested
            ' XML.
            Dim results() As Object = Me.Invoke("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited})
            ' Element 0 of the results holds the deserialized return value; this operation has no
            ' ByRef parameters that would fill later slots. A SOAP fault is thrown from Invoke as
            ' a SoapException, so this line is not reached in that case.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback, if given, runs on the thread
        ''' that completes the I/O rather than the caller's thread, and asyncState comes back as the
        ''' AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginSaveReturnedComplianceBuy(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited}, callback, asyncState)
        End Function
        
        Public Function EndSaveReturnedComplianceBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still pending and rethrows any transport error or
            ' SOAP fault from the call. On this path, failures therefore surface here rather than
            ' in BeginSaveReturnedComplianceBuy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveReturnedComplianceBuyAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean)
            ' Passing Nothing as userState means that completions from concurrent calls started
            ' through this overload cannot be told apart in the Completed event.
            Me.SaveReturnedComplianceBuyAsync(startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited, Nothing)
        End Sub
        
        Public Overloads Sub SaveReturnedComplianceBuyAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupActivityId As Integer, ByVal returnedComplianceBuyXml As String, ByVal Edited As Boolean, ByVal userState As Object)
            ' The completion delegate is created once and kept in the field, so every later Async
            ' call for this operation reuses the same instance.
            If (Me.SaveReturnedComplianceBuyOperationCompleted Is Nothing) Then
                Me.SaveReturnedComplianceBuyOperationCompleted = AddressOf Me.OnSaveReturnedComplianceBuyOperationCompleted
            End If
            ' InvokeAsync returns at once. It later calls the stored delegate with an
            ' InvokeCompletedEventArgs, posted through the synchronization context captured at
            ' this call, so a UI caller's handler runs on the UI thread.
            Me.InvokeAsync("SaveReturnedComplianceBuy", New Object() {startDate, parentId, isEvent, eventId, followupActivityId, returnedComplianceBuyXml, Edited}, Me.SaveReturnedComplianceBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveReturnedComplianceBuyOperationCompleted(ByVal arg As Object)
            ' This checks the event's implicit backing field. When nothing has subscribed, the
            ' result and any error are dropped without being wrapped or reported.
            If (Not (Me.SaveReturnedComplianceBuyCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that the base class built for this call; the
                ' cast would fail if this handler were wired to any other kind of callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed on unchanged, so a handler can check
                ' for failure or cancellation and match the call to the userState it supplied.
                RaiseEvent SaveReturnedComplianceBuyCompleted(Me, New SaveReturnedComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire names differ from the method name. The SOAP action and request wrapper are
        ''' SaveTrainingAttendedItem and the response wrapper is SaveTrainingAttendedItemResponse,
        ''' while callers and Invoke use SaveTrainingAttended. Renaming the VB method does not
        ''' change the wire format, but editing these attribute values breaks the contract with the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingAttendedItem", RequestElementName:="SaveTrainingAttendedItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveTrainingAttendedItemResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTrainingAttended(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTrainingAttendedItemResult")> String
            ' The reply is read from the SaveTrainingAttendedItemResult element, as the
            ' XmlElementAttribute on the return type names it, and its text arrives in results(0).
            ' All six strings are sent in signature order, userId last.
            Dim results() As Object = Me.Invoke("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same six arguments in the same order as the blocking call. Unlike the Async
        ''' form, the callback here is not marshalled back to a captured context.
        ''' </summary>
        Public Function BeginSaveTrainingAttended(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId}, callback, asyncState)
        End Function
        
        Public Function EndSaveTrainingAttended(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must be the IAsyncResult returned by BeginSaveTrainingAttended, and End
            ' is called once for each Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveTrainingAttendedAsync(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String)
            Me.SaveTrainingAttendedAsync(trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId, Nothing)
        End Sub
        
        Public Overloads Sub SaveTrainingAttendedAsync(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String, ByVal userState As Object)
            If (Me.SaveTrainingAttendedOperationCompleted Is Nothing) Then
                Me.SaveTrainingAttendedOperationCompleted = AddressOf Me.OnSaveTrainingAttendedOperationCompleted
            End If
            ' The name passed here selects this operation's serialization settings. It must stay
            ' SaveTrainingAttended to match the attributed method above, even though the element
            ' on the wire is SaveTrainingAttendedItem.
            Me.InvokeAsync("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId}, Me.SaveTrainingAttendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTrainingAttendedOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTrainingAttendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised once for each call that completes, fails or is cancelled,
                ' provided a handler was attached when the completion arrived.
                RaiseEvent SaveTrainingAttendedCompleted(Me, New SaveTrainingAttendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' WebMethodAttribute gives this operation the message name SaveScheduledTraining2. That
        ''' name is the key used by Invoke and by the Begin, End and Async members, which is why
        ''' they carry the suffix while the blocking method does not. RequestElementName keeps the
        ''' element on the wire as SaveScheduledTraining.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduledTraining", RequestElementName:="SaveScheduledTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveScheduledTrainingResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveScheduledTraining2")>  _
        Public Function SaveScheduledTraining(ByVal trainingScheduledItemXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveScheduledTrainingResult")> String
            ' The key passed to Invoke is the message name from WebMethodAttribute, not the VB
            ' method name; the two must stay in step for the call to resolve.
            Dim results() As Object = Me.Invoke("SaveScheduledTraining2", New Object() {trainingScheduledItemXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin and End are named after the message name they pair with, and they carry only the
        ''' single XML string argument.
        ''' </summary>
        Public Function BeginSaveScheduledTraining2(ByVal trainingScheduledItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveScheduledTraining2", New Object() {trainingScheduledItemXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveScheduledTraining2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveScheduledTraining2Async(ByVal trainingScheduledItemXml As String)
            Me.SaveScheduledTraining2Async(trainingScheduledItemXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveScheduledTraining2Async(ByVal trainingScheduledItemXml As String, ByVal userState As Object)
            If (Me.SaveScheduledTraining2OperationCompleted Is Nothing) Then
                Me.SaveScheduledTraining2OperationCompleted = AddressOf Me.OnSaveScheduledTraining2OperationCompleted
            End If
            ' The one XML string is the whole payload. The serializer escapes characters such as <
            ' and &, so escaping them in advance would encode the content twice.
            Me.InvokeAsync("SaveScheduledTraining2", New Object() {trainingScheduledItemXml}, Me.SaveScheduledTraining2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledTraining2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveScheduledTraining2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers subscribe to SaveScheduledTraining2Completed, not to an event named
                ' after the blocking method.
                RaiseEvent SaveScheduledTraining2Completed(Me, New SaveScheduledTraining2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No RequestElementName or ResponseElementName is given, so the wrapper elements default
        ''' to SaveSpecialTraining and SaveSpecialTrainingResponse, and the result element defaults
        ''' to SaveSpecialTrainingResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSpecialTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSpecialTraining(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String) As String
            ' eventDate is sent as an xs:dateTime that includes its time part and, depending on
            ' its Kind, a time-zone offset. A date-only value from the caller is therefore sent as
            ' midnight.
            Dim results() As Object = Me.Invoke("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSpecialTraining(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription}, callback, asyncState)
        End Function
        
        Public Function EndSaveSpecialTraining(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSpecialTrainingAsync(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String)
            Me.SaveSpecialTrainingAsync(trainingScheduledItemXml, eventDate, eventDescription, Nothing)
        End Sub
        
        Public Overloads Sub SaveSpecialTrainingAsync(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal userState As Object)
            If (Me.SaveSpecialTrainingOperationCompleted Is Nothing) Then
                Me.SaveSpecialTrainingOperationCompleted = AddressOf Me.OnSaveSpecialTrainingOperationCompleted
            End If
            ' The three values must keep the order trainingScheduledItemXml, eventDate,
            ' eventDescription, the same as in the blocking and Begin calls.
            Me.InvokeAsync("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription}, Me.SaveSpecialTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSpecialTrainingOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSpecialTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSpecialTrainingCompleted(Me, New SaveSpecialTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A read operation: one integer key goes in and one string comes back, which callers parse
        ''' themselves. violationId is not checked here, so zero or negative ids reach the service
        ''' unchanged.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolation(ByVal violationId As Integer) As String
            ' If the service returns nil or an empty element, results(0) is Nothing or an empty
            ' string, and the caller receives it without further checks.
            Dim results() As Object = Me.Invoke("GetViolation", New Object() {violationId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetViolation(ByVal violationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolation", New Object() {violationId}, callback, asyncState)
        End Function
        
        Public Function EndGetViolation(ByVal asyncResult As System.IAsyncResult) As String
            ' The returned string is the same value the blocking GetViolation would have produced
            ' for that id.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetViolationAsync(ByVal violationId As Integer)
            Me.GetViolationAsync(violationId, Nothing)
        End Sub
        
        Public Overloads Sub GetViolationAsync(ByVal violationId As Integer, ByVal userState As Object)
            If (Me.GetViolationOperationCompleted Is Nothing) Then
                Me.GetViolationOperationCompleted = AddressOf Me.OnGetViolationOperationCompleted
            End If
            ' The boxed Integer is serialized as xs:int inside the GetViolation wrapper element.
            Me.InvokeAsync("GetViolation", New Object() {violationId}, Me.GetViolationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationCompleted(Me, New GetViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a batch held in the Violations string together with startDate, ParentId and
        ''' isEvent. In wrapped style the parameter names, including their capitalisation, become
        ''' the XML element names. Renaming ParentId or Violations therefore changes what the
        ''' service receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveViolations(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String) As String
            Dim results() As Object = Me.Invoke("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveViolations(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations}, callback, asyncState)
        End Function
        
        Public Function EndSaveViolations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveViolationsAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String)
            Me.SaveViolationsAsync(startDate, ParentId, isEvent, Violations, Nothing)
        End Sub
        
        Public Overloads Sub SaveViolationsAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String, ByVal userState As Object)
            If (Me.SaveViolationsOperationCompleted Is Nothing) Then
                Me.SaveViolationsOperationCompleted = AddressOf Me.OnSaveViolationsOperationCompleted
            End If
            ' isEvent is sent as an xs:boolean, written true or false rather than as a number.
            Me.InvokeAsync("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations}, Me.SaveViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveViolationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveViolationsCompleted(Me, New SaveViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveViolation(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String) As String
            ' eventId is a String here, while SaveReturnedComplianceBuy takes an Integer eventId,
            ' so this operation sends it as an xs:string. followupIds is likewise a single string
            ' sent as given.
            Dim results() As Object = Me.Invoke("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveViolation(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId}, callback, asyncState)
        End Function
        
        Public Function EndSaveViolation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveViolationAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String)
            Me.SaveViolationAsync(startDate, ParentId, isEvent, Violation, followupIds, eventId, Nothing)
        End Sub
        
        Public Overloads Sub SaveViolationAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String, ByVal userState As Object)
            If (Me.SaveViolationOperationCompleted Is Nothing) Then
                Me.SaveViolationOperationCompleted = AddressOf Me.OnSaveViolationOperationCompleted
            End If
            Me.InvokeAsync("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId}, Me.SaveViolationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveViolationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives SaveViolationCompletedEventArgs, which is a different type
                ' from SaveViolationsCompletedEventArgs, so the singular and batch operations need
                ' separate handlers.
                RaiseEvent SaveViolationCompleted(Me, New SaveViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSanctionEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSanctionEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String) As String
            ' Unlike SaveSanctionFollowup, this operation takes no parent id or isEvent flag. It
            ' sends startDate, eventDescription and sanctionXml in that order.
            Dim results() As Object = Me.Invoke("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSanctionEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveSanctionEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSanctionEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String)
            Me.SaveSanctionEventAsync(startDate, eventDescription, sanctionXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveSanctionEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String, ByVal userState As Object)
            If (Me.SaveSanctionEventOperationCompleted Is Nothing) Then
                Me.SaveSanctionEventOperationCompleted = AddressOf Me.OnSaveSanctionEventOperationCompleted
            End If
            Me.InvokeAsync("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml}, Me.SaveSanctionEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSanctionEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSanctionEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSanctionEventCompleted(Me, New SaveSanctionEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSanctionFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSanctionFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String) As String
            Dim results() As Object = Me.Invoke("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSanctionFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveSanctionFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSanctionFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String)
            Me.SaveSanctionFollowupAsync(startDate, parentId, isEvent, sanctionXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveSanctionFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String, ByVal userState As Object)
            If (Me.SaveSanctionFollowupOperationCompleted Is Nothing) Then
                Me.SaveSanctionFollowupOperationCompleted = AddressOf Me.OnSaveSanctionFollowupOperationCompleted
            End If
            ' These are the same four values in the same order as in the blocking
            ' SaveSanctionFollowup. A change to the service's parameter list must be made in all
            ' three array literals for this operation.
            Me.InvokeAsync("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml}, Me.SaveSanctionFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSanctionFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSanctionFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSanctionFollowupCompleted(Me, New SaveSanctionFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSanction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSanction(ByVal sanctionId As Integer) As String
            ' Mirrors GetViolation: one integer key goes in and one string comes out, and
            ' sanctionId is passed on without range checks.
            Dim results() As Object = Me.Invoke("GetSanction", New Object() {sanctionId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSanction(ByVal sanctionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSanction", New Object() {sanctionId}, callback, asyncState)
        End Function
        
        Public Function EndGetSanction(ByVal asyncResult As System.IAsyncResult) As String
            ' EndGetSanction completes a call started by BeginGetSanction. If called early it
            ' blocks until the reply arrives, and it rethrows a SOAP fault as a SoapException.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
