' Client-side SOAP proxy for the training, violation, sanction and fine operations of a vendor web
' service, built on SoapHttpClientProtocol. Each remote operation is offered three ways: a
' blocking call that sends the arguments through Invoke and casts the first returned value to
' String, a Begin/End pair that wraps the same request in the IAsyncResult pattern, and a pair of
' ...Async overloads that start it with InvokeAsync and report back through a ...Completed event.
' For the event-based path, each operation lazily stores one completion delegate in an instance
' field and reuses it on later calls. A private handler then turns the base class's
' InvokeCompletedEventArgs into that operation's own event arguments. All messages are
' document/literal wrapped in the Localhost/Wic.Services/VendorServices namespace, most structured
' data travels as pre-serialized XML strings, and every reply comes back as a single string.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingAttendedItem", RequestElementName:="SaveTrainingAttendedItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveTrainingAttendedItemResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTrainingAttended(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTrainingAttendedItemResult")> String
            ' Invoke finds this method's SOAP metadata by the name SaveTrainingAttended, writes
            ' the array values in order as children of the SaveTrainingAttendedItem request
            ' element named in the attribute, and blocks until the reply arrives. The array order
            ' must match the parameter order, or values end up under the wrong element names. The
            ' wire element names (SaveTrainingAttendedItem and SaveTrainingAttendedItemResult)
            ' differ from the method name, so the service must expect exactly those names.
            Dim results() As Object = Me.Invoke("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId})
            ' For wrapped literal responses the array holds only the return value, so index 0 is
            ' the SaveTrainingAttendedItemResult content. CType gives Nothing when that element
            ' was absent. A SOAP fault never reaches this line, because Invoke throws a
            ' SoapException instead.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTrainingAttended(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking and returns at once. The caller keeps the
            ' returned IAsyncResult and must hand it to EndSaveTrainingAttended to get the reply.
            ' asyncState is carried on that IAsyncResult for use by the callback.
            Return Me.BeginInvoke("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTrainingAttended(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. It then returns the response values,
            ' or rethrows the exception captured during the call, so errors from the asynchronous
            ' request surface here rather than in BeginSaveTrainingAttended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking call: the single result value is cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTrainingAttendedAsync(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String)
            ' Convenience overload that passes Nothing as userState. Handlers of
            ' SaveTrainingAttendedCompleted then cannot tell overlapping calls apart by their
            ' UserState.
            Me.SaveTrainingAttendedAsync(trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTrainingAttendedAsync(ByVal trainingScheduledListItemsXml As String, ByVal trainingDescription As String, ByVal violationType As String, ByVal violationDescription As String, ByVal trainingType As String, ByVal userId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field. Later calls
            ' reuse it instead of allocating a new SendOrPostCallback each time.
            If (Me.SaveTrainingAttendedOperationCompleted Is Nothing) Then
                Me.SaveTrainingAttendedOperationCompleted = AddressOf Me.OnSaveTrainingAttendedOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call finishes, the base class posts the
            ' cached delegate, with an InvokeCompletedEventArgs, through the synchronization
            ' context captured here. A caller on a UI thread therefore receives the completed
            ' event on that same thread.
            Me.InvokeAsync("SaveTrainingAttended", New Object() {trainingScheduledListItemsXml, trainingDescription, violationType, violationDescription, trainingType, userId}, Me.SaveTrainingAttendedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished asynchronous SaveTrainingAttended call. arg is the
        ''' InvokeCompletedEventArgs supplied by InvokeAsync, so the cast below depends on this
        ''' handler being reached only through that delegate.
        ''' </summary>
        Private Sub OnSaveTrainingAttendedOperationCompleted(ByVal arg As Object)
            ' SaveTrainingAttendedCompletedEvent is the backing field VB generates for the
            ' SaveTrainingAttendedCompleted event. With no handler attached, nothing is built and
            ' the outcome of the call is simply dropped.
            If (Not (Me.SaveTrainingAttendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args. A handler should check Error and Cancelled first, because a failed or
                ' cancelled call carries no reply to read.
                RaiseEvent SaveTrainingAttendedCompleted(Me, New SaveTrainingAttendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduledTraining", RequestElementName:="SaveScheduledTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveScheduledTrainingResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute(),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveScheduledTraining2")>  _
        Public Function SaveScheduledTraining(ByVal trainingScheduledItemXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveScheduledTrainingResult")> String
            ' The WebMethodAttribute gives this operation the message name SaveScheduledTraining2,
            ' and Invoke looks up method metadata by that message name rather than the VB method
            ' name. This string must therefore stay in step with MessageName. The wire elements
            ' are still SaveScheduledTraining and SaveScheduledTrainingResponse.
            Dim results() As Object = Me.Invoke("SaveScheduledTraining2", New Object() {trainingScheduledItemXml})
            ' Index 0 holds the SaveScheduledTrainingResult content, returned as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveScheduledTraining2(ByVal trainingScheduledItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin/End pair is named after the message name SaveScheduledTraining2, and it
            ' passes that same key to BeginInvoke so it resolves to the metadata declared on
            ' SaveScheduledTraining.
            Return Me.BeginInvoke("SaveScheduledTraining2", New Object() {trainingScheduledItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveScheduledTraining2(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveScheduledTraining2. Any exception raised
            ' during the call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledTraining2Async(ByVal trainingScheduledItemXml As String)
            ' Passing Nothing as userState means the completed event's UserState is Nothing for
            ' this call.
            Me.SaveScheduledTraining2Async(trainingScheduledItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveScheduledTraining2Async(ByVal trainingScheduledItemXml As String, ByVal userState As Object)
            ' Lazily caches the completion delegate for this operation, separate from the other
            ' operations' delegates, so each operation's completions reach their own handler.
            If (Me.SaveScheduledTraining2OperationCompleted Is Nothing) Then
                Me.SaveScheduledTraining2OperationCompleted = AddressOf Me.OnSaveScheduledTraining2OperationCompleted
            End If
            ' The method-name key SaveScheduledTraining2 is used here as well. The cached delegate
            ' is what InvokeAsync calls back once the reply or an error is available.
            Me.InvokeAsync("SaveScheduledTraining2", New Object() {trainingScheduledItemXml}, Me.SaveScheduledTraining2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveScheduledTraining2Async. It converts the base-class args into
        ''' SaveScheduledTraining2CompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveScheduledTraining2OperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event when no one subscribed to
            ' SaveScheduledTraining2Completed.
            If (Not (Me.SaveScheduledTraining2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The original UserState travels through unchanged, so a caller can match this
                ' completion to the request that started it.
                RaiseEvent SaveScheduledTraining2Completed(Me, New SaveScheduledTraining2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSpecialTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSpecialTraining(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String) As String
            ' No RequestElementName is given, so the wrapper element defaults to
            ' SaveSpecialTraining. The return value has no XmlElementAttribute, so the result
            ' element takes the default name SaveSpecialTrainingResult. eventDate is written as an
            ' XML dateTime value.
            Dim results() As Object = Me.Invoke("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription})
            ' The reply string is returned as the service sent it, with no parsing on this side.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSpecialTraining(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array mirrors the blocking call exactly: XML string, date, description.
            Return Me.BeginInvoke("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSpecialTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the asynchronous SaveSpecialTraining call and otherwise
            ' returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSpecialTrainingAsync(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String)
            ' Forwards to the full overload with no user state.
            Me.SaveSpecialTrainingAsync(trainingScheduledItemXml, eventDate, eventDescription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSpecialTrainingAsync(ByVal trainingScheduledItemXml As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal userState As Object)
            ' First asynchronous SaveSpecialTraining call on this proxy creates and stores the
            ' completion delegate; later calls find it already set.
            If (Me.SaveSpecialTrainingOperationCompleted Is Nothing) Then
                Me.SaveSpecialTrainingOperationCompleted = AddressOf Me.OnSaveSpecialTrainingOperationCompleted
            End If
            ' Starts the request; the outcome arrives through
            ' OnSaveSpecialTrainingOperationCompleted and then the SaveSpecialTrainingCompleted
            ' event.
            Me.InvokeAsync("SaveSpecialTraining", New Object() {trainingScheduledItemXml, eventDate, eventDescription}, Me.SaveSpecialTrainingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs for a finished SaveSpecialTraining call.
        ''' </summary>
        Private Sub OnSaveSpecialTrainingOperationCompleted(ByVal arg As Object)
            ' Without subscribers the result is discarded.
            If (Not (Me.SaveSpecialTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results into SaveSpecialTrainingCompletedEventArgs, keeping
                ' the error, cancel flag and user state.
                RaiseEvent SaveSpecialTrainingCompleted(Me, New SaveSpecialTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolation(ByVal violationId As Integer) As String
            ' violationId is boxed into the object array and sent as an integer element. The reply
            ' comes back as one string that the caller has to interpret.
            Dim results() As Object = Me.Invoke("GetViolation", New Object() {violationId})
            ' Casts the single result value; Nothing if the service returned no content.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolation(ByVal violationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetViolation; the IAsyncResult must later go to
            ' EndGetViolation.
            Return Me.BeginInvoke("GetViolation", New Object() {violationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolation(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the GetViolation call completes, then returns its string or rethrows
            ' its exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationAsync(ByVal violationId As Integer)
            ' Overload without user state, so UserState in the completed event is Nothing.
            Me.GetViolationAsync(violationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationAsync(ByVal violationId As Integer, ByVal userState As Object)
            ' Caches the delegate on first use, so each GetViolationAsync call shares it.
            If (Me.GetViolationOperationCompleted Is Nothing) Then
                Me.GetViolationOperationCompleted = AddressOf Me.OnGetViolationOperationCompleted
            End If
            ' The completed event fires through the context captured by InvokeAsync, not on the
            ' thread that runs the network call.
            Me.InvokeAsync("GetViolation", New Object() {violationId}, Me.GetViolationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that turns the base args into GetViolationCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetViolationOperationCompleted(ByVal arg As Object)
            ' Does nothing when GetViolationCompleted has no handlers.
            If (Not (Me.GetViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so a handler learns of failures here
                ' rather than from an exception.
                RaiseEvent GetViolationCompleted(Me, New GetViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveViolations(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String) As String
            ' The argument order startDate, ParentId, isEvent, Violations is also the order of the
            ' elements in the request. SaveSanctionFollowup and SaveFine share this same date, id,
            ' flag, XML-string shape.
            Dim results() As Object = Me.Invoke("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations})
            ' Returns the single string result of SaveViolations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveViolations(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of SaveViolations with the same four values in the same order.
            Return Me.BeginInvoke("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveViolations(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginSaveViolations; any exception raised during the call is rethrown
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveViolationsAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String)
            ' Forwards with Nothing as user state.
            Me.SaveViolationsAsync(startDate, ParentId, isEvent, Violations, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveViolationsAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violations As String, ByVal userState As Object)
            ' One delegate per proxy instance, created the first time SaveViolationsAsync runs.
            If (Me.SaveViolationsOperationCompleted Is Nothing) Then
                Me.SaveViolationsOperationCompleted = AddressOf Me.OnSaveViolationsOperationCompleted
            End If
            ' Queues the request; completion reaches SaveViolationsCompleted subscribers through
            ' OnSaveViolationsOperationCompleted.
            Me.InvokeAsync("SaveViolations", New Object() {startDate, ParentId, isEvent, Violations}, Me.SaveViolationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveViolationsAsync.
        ''' </summary>
        Private Sub OnSaveViolationsOperationCompleted(ByVal arg As Object)
            ' No subscribers means no args object and no event.
            If (Not (Me.SaveViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the outcome into SaveViolationsCompletedEventArgs for the handler.
                RaiseEvent SaveViolationsCompleted(Me, New SaveViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveViolation(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String) As String
            ' Extends the SaveViolations shape with followupIds and eventId, both sent as plain
            ' strings. Six values must stay in this order to line up with the request elements.
            Dim results() As Object = Me.Invoke("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId})
            ' The reply is returned as a string without further processing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveViolation(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six values, sent through BeginInvoke.
            Return Me.BeginInvoke("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveViolation(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the SaveViolation result or rethrows the error from the asynchronous call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveViolationAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String)
            ' Forwards all six values with no user state.
            Me.SaveViolationAsync(startDate, ParentId, isEvent, Violation, followupIds, eventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveViolationAsync(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As String, ByVal followupIds As String, ByVal eventId As String, ByVal userState As Object)
            ' Lazily stores the SaveViolation completion delegate.
            If (Me.SaveViolationOperationCompleted Is Nothing) Then
                Me.SaveViolationOperationCompleted = AddressOf Me.OnSaveViolationOperationCompleted
            End If
            ' The six-value array here must match the blocking call's array, or the two paths
            ' would send different messages.
            Me.InvokeAsync("SaveViolation", New Object() {startDate, ParentId, isEvent, Violation, followupIds, eventId}, Me.SaveViolationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of SaveViolationAsync.
        ''' </summary>
        Private Sub OnSaveViolationOperationCompleted(ByVal arg As Object)
            ' Only builds event args when SaveViolationCompleted has subscribers.
            If (Not (Me.SaveViolationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on as SaveViolationCompletedEventArgs.
                RaiseEvent SaveViolationCompleted(Me, New SaveViolationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSanctionEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSanctionEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String) As String
            ' Sends a start date, a description and sanction data as an XML string. Unlike the
            ' followup operations, there is no parent id or isEvent flag.
            Dim results() As Object = Me.Invoke("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml})
            ' Single string result of SaveSanctionEvent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSanctionEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of SaveSanctionEvent with the same three values.
            Return Me.BeginInvoke("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSanctionEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SaveSanctionEvent, rethrowing any call failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSanctionEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String)
            ' Forwards with no user state.
            Me.SaveSanctionEventAsync(startDate, eventDescription, sanctionXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSanctionEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanctionXml As String, ByVal userState As Object)
            ' Creates the completion delegate once per proxy.
            If (Me.SaveSanctionEventOperationCompleted Is Nothing) Then
                Me.SaveSanctionEventOperationCompleted = AddressOf Me.OnSaveSanctionEventOperationCompleted
            End If
            ' Result is delivered later through SaveSanctionEventCompleted.
            Me.InvokeAsync("SaveSanctionEvent", New Object() {startDate, eventDescription, sanctionXml}, Me.SaveSanctionEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveSanctionEventAsync.
        ''' </summary>
        Private Sub OnSaveSanctionEventOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when nothing is listening.
            If (Not (Me.SaveSanctionEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancel flag and user state into
                ' SaveSanctionEventCompletedEventArgs.
                RaiseEvent SaveSanctionEventCompleted(Me, New SaveSanctionEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSanctionFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSanctionFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String) As String
            ' Same date, parentId, isEvent, XML-string shape as SaveViolations, with sanction data
            ' as the payload.
            Dim results() As Object = Me.Invoke("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml})
            ' Returns the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSanctionFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; it must be finished with EndSaveSanctionFollowup.
            Return Me.BeginInvoke("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSanctionFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the followup result, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSanctionFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String)
            ' Forwards with Nothing as user state.
            Me.SaveSanctionFollowupAsync(startDate, parentId, isEvent, sanctionXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSanctionFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanctionXml As String, ByVal userState As Object)
            ' First use stores the delegate; later calls reuse it.
            If (Me.SaveSanctionFollowupOperationCompleted Is Nothing) Then
                Me.SaveSanctionFollowupOperationCompleted = AddressOf Me.OnSaveSanctionFollowupOperationCompleted
            End If
            ' Completion flows through OnSaveSanctionFollowupOperationCompleted to the
            ' SaveSanctionFollowupCompleted event.
            Me.InvokeAsync("SaveSanctionFollowup", New Object() {startDate, parentId, isEvent, sanctionXml}, Me.SaveSanctionFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the finished SaveSanctionFollowup call.
        ''' </summary>
        Private Sub OnSaveSanctionFollowupOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.SaveSanctionFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SaveSanctionFollowupCompletedEventArgs from the base-class args.
                RaiseEvent SaveSanctionFollowupCompleted(Me, New SaveSanctionFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSanction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSanction(ByVal sanctionId As Integer) As String
            ' Counterpart of GetViolation: an integer id goes out, and one string comes back.
            Dim results() As Object = Me.Invoke("GetSanction", New Object() {sanctionId})
            ' Nothing when the reply element was empty or absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSanction(ByVal sanctionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous GetSanction request.
            Return Me.BeginInvoke("GetSanction", New Object() {sanctionId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSanction(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the GetSanction string, or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSanctionAsync(ByVal sanctionId As Integer)
            ' Forwards with no user state.
            Me.GetSanctionAsync(sanctionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSanctionAsync(ByVal sanctionId As Integer, ByVal userState As Object)
            ' Caches the GetSanction completion delegate.
            If (Me.GetSanctionOperationCompleted Is Nothing) Then
                Me.GetSanctionOperationCompleted = AddressOf Me.OnGetSanctionOperationCompleted
            End If
            ' Starts the request; the reply arrives through GetSanctionCompleted.
            Me.InvokeAsync("GetSanction", New Object() {sanctionId}, Me.GetSanctionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetSanctionAsync.
        ''' </summary>
        Private Sub OnGetSanctionOperationCompleted(ByVal arg As Object)
            ' No subscribers, no event.
            If (Not (Me.GetSanctionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the outcome to GetSanctionCompleted subscribers.
                RaiseEvent GetSanctionCompleted(Me, New GetSanctionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFine(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String) As String
            ' Uses the shared date, parentId, isEvent, XML-string shape, with fine data as the
            ' payload.
            Dim results() As Object = Me.Invoke("SaveFine", New Object() {startDate, parentId, isEvent, fineXml})
            ' Returns the SaveFine reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFine(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous SaveFine start; the values follow the blocking call's order.
            Return Me.BeginInvoke("SaveFine", New Object() {startDate, parentId, isEvent, fineXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFine(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SaveFine, returning its string or rethrowing its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFineAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String)
            ' Forwards with Nothing as user state.
            Me.SaveFineAsync(startDate, parentId, isEvent, fineXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFineAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fineXml As String, ByVal userState As Object)
            ' Lazily creates and stores the delegate built from OnSaveFineOperationCompleted.
            If (Me.SaveFineOperationCompleted Is Nothing) Then
                Me.SaveFineOperationCompleted = AddressOf Me.OnSaveFineOperationCompleted
            End If
            ' Queues the SaveFine request; InvokeAsync later calls the cached delegate with the
            ' call's outcome.
            Me.InvokeAsync("SaveFine", New Object() {startDate, parentId, isEvent, fineXml}, Me.SaveFineOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
