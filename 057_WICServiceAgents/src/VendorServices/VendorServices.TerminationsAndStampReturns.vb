' Client-side SOAP calls for vendor termination and disqualification records, stamp returns,
' training lookups and saves, ownership structure and vendor retrieval, each offered in three call
' styles over the inherited SoapHttpClientProtocol. The synchronous method of each operation
' carries the SoapDocumentMethodAttribute and CompressionSoapExtensionAttribute metadata. The
' Begin/End pair and the Async overloads reach that same metadata by passing the same operation
' name string to BeginInvoke or InvokeAsync. Every operation packs its arguments into an object
' array in parameter order and reads a single String back from element 0 of the result array. The
' Async style stores one callback delegate per operation in an instance field, and the private
' On...OperationCompleted method turns the base class's completion arguments into that operation's
' typed Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the SaveCorrectiveActionPlan Async call. The base class posts it
        ''' through the asynchronous operation that InvokeAsync created, so it runs on the
        ''' synchronization context that was current when the call started, such as a UI thread,
        ''' rather than on a network thread.
        ''' </summary>
        Private Sub OnSaveCorrectiveActionPlanOperationCompleted(ByVal arg As Object)
            ' SaveCorrectiveActionPlanCompletedEvent is the hidden backing delegate Visual Basic
            ' creates for the SaveCorrectiveActionPlanCompleted event. With no handler attached it
            ' is Nothing, and the outcome, including any error, is dropped without being raised.
            If (Not (Me.SaveCorrectiveActionPlanCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs as the state of this callback,
                ' so the cast matches what InvokeAsync supplies; it carries the raw result array,
                ' the error, the cancel flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel alongside Results so handlers can tell a failed or
                ' cancelled call from one that produced a return value.
                RaiseEvent SaveCorrectiveActionPlanCompleted(Me, New SaveCorrectiveActionPlanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTermDisqualificationEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTermDisqualificationEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String) As String
            ' Invoke blocks until the response arrives. The name string must equal this method's
            ' name, because the base class looks up the SOAP action, namespaces and extensions by
            ' it. The array must follow the declared parameter order, since values are matched to
            ' parameters by position. A server fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml})
            ' The wrapped response has one return element, so the value is at index 0. An absent
            ' or nil return element comes back as Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTermDisqualificationEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking and returns at once. Unlike the Async
            ' overloads, no synchronization context is captured, so the callback may run on a
            ' worker thread, and the returned IAsyncResult must later be handed to
            ' EndSaveTermDisqualificationEvent to obtain the value.
            Return Me.BeginInvoke("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTermDisqualificationEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request has not finished and rethrows any failure the request
            ' hit, so errors from the Begin call surface at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same index-0 unpacking as the synchronous form, so both styles yield
            ' identical values for the same response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String)
            ' Passing Nothing as userState leaves handlers no token to tell this call apart from
            ' other SaveTermDisqualificationEvent calls running at the same time.
            Me.SaveTermDisqualificationEventAsync(startDate, eventDescription, termDisqualificationXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String, ByVal userState As Object)
            ' The delegate is built only on the first Async call and then reused by every later
            ' call on this instance, so all completions route through
            ' OnSaveTermDisqualificationEventOperationCompleted.
            If (Me.SaveTermDisqualificationEventOperationCompleted Is Nothing) Then
                Me.SaveTermDisqualificationEventOperationCompleted = AddressOf Me.OnSaveTermDisqualificationEventOperationCompleted
            End If
            ' InvokeAsync returns immediately. The request's outcome, including failures, arrives
            ' only through the callback and the SaveTermDisqualificationEventCompleted event,
            ' never as a return value here.
            Me.InvokeAsync("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml}, Me.SaveTermDisqualificationEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SaveTermDisqualificationEventAsync call, on the context captured
        ''' when that call started.
        ''' </summary>
        Private Sub OnSaveTermDisqualificationEventOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the server's reply is discarded silently, and so is any
            ' error.
            If (Not (Me.SaveTermDisqualificationEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the second Async overload, letting a handler
                ' match this event to the call that caused it.
                RaiseEvent SaveTermDisqualificationEventCompleted(Me, New SaveTermDisqualificationEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorTerminationFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorTerminationFollowupActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String) As String
            ' startDate, parentId, isEvent and termDisqualificationXml go as four positional
            ' values. Reordering either the parameters or this array would send values under the
            ' wrong element names.
            Dim results() As Object = Me.Invoke("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorTerminationFollowupActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same four values in the same order as the synchronous call, followed by
            ' the callback and state that only the Begin pattern uses.
            Return Me.BeginInvoke("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorTerminationFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception from the request is raised here, not inside
            ' BeginSaveVendorTerminationFollowupActivity.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorTerminationFollowupActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String)
            ' Forwards to the userState overload, so the shared completion path handles both
            ' overloads.
            Me.SaveVendorTerminationFollowupActivityAsync(startDate, parentId, isEvent, termDisqualificationXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorTerminationFollowupActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal userState As Object)
            ' The check means concurrent calls share one delegate instead of each allocating its
            ' own.
            If (Me.SaveVendorTerminationFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveVendorTerminationFollowupActivityOperationCompleted = AddressOf Me.OnSaveVendorTerminationFollowupActivityOperationCompleted
            End If
            ' The argument array repeats the synchronous order exactly, so all three call styles
            ' produce the same request body.
            Me.InvokeAsync("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml}, Me.SaveVendorTerminationFollowupActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorTerminationFollowupActivityOperationCompleted(ByVal arg As Object)
            ' Checks the backing delegate of SaveVendorTerminationFollowupActivityCompleted, so
            ' the event is raised only when someone is listening.
            If (Not (Me.SaveVendorTerminationFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base arguments in the operation's own CompletedEventArgs type, so
                ' subscribers receive a type specific to this operation.
                RaiseEvent SaveVendorTerminationFollowupActivityCompleted(Me, New SaveVendorTerminationFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTermDisqualificationFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTermDisqualificationFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean) As String
            ' The five values include isDisqaulified last. In wrapped literal style, parameter
            ' names become the XML element names, so renaming this parameter, even to correct its
            ' spelling, would change the request element the server reads.
            Dim results() As Object = Me.Invoke("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTermDisqualificationFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same five-value order as the synchronous call. Callback and asyncState are
            ' not part of the SOAP body.
            Return Me.BeginInvoke("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTermDisqualificationFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks the calling thread if the request is still in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean)
            ' Supplies Nothing as the state and delegates, keeping the single InvokeAsync call
            ' site.
            Me.SaveTermDisqualificationFollowupAsync(startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean, ByVal userState As Object)
            ' The delegate field is set once for the lifetime of this proxy instance.
            If (Me.SaveTermDisqualificationFollowupOperationCompleted Is Nothing) Then
                Me.SaveTermDisqualificationFollowupOperationCompleted = AddressOf Me.OnSaveTermDisqualificationFollowupOperationCompleted
            End If
            ' isDisqaulified is included here too. Leaving it out of any one call style would make
            ' that style send a different message.
            Me.InvokeAsync("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified}, Me.SaveTermDisqualificationFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTermDisqualificationFollowupOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no visible error.
            If (Not (Me.SaveTermDisqualificationFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args object is built from the four parts that InvokeCompletedEventArgs
                ' exposes.
                RaiseEvent SaveTermDisqualificationFollowupCompleted(Me, New SaveTermDisqualificationFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveStampReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStampReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String) As String
            ' stampReturnedXml is a String parameter, so any markup inside it is sent as escaped
            ' text within its element, not as child XML nodes.
            Dim results() As Object = Me.Invoke("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStampReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same positional order as SaveStampReturned: date, parent id, event flag, then the
            ' XML text.
            Return Me.BeginInvoke("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStampReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the single String the server sent back, or rethrows the request's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStampReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String)
            ' The single-call overload gives up the ability to correlate by userState.
            Me.SaveStampReturnedAsync(startDate, parentId, isEvent, stampReturnedXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStampReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String, ByVal userState As Object)
            ' Created on first need and kept for all later SaveStampReturnedAsync calls.
            If (Me.SaveStampReturnedOperationCompleted Is Nothing) Then
                Me.SaveStampReturnedOperationCompleted = AddressOf Me.OnSaveStampReturnedOperationCompleted
            End If
            ' Returns before the server answers. Results come only through
            ' SaveStampReturnedCompleted.
            Me.InvokeAsync("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml}, Me.SaveStampReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context captured at the start of SaveStampReturnedAsync.
        ''' </summary>
        Private Sub OnSaveStampReturnedOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStampReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the full result array through the typed args, together with
                ' the error and cancel state.
                RaiseEvent SaveStampReturnedCompleted(Me, New SaveStampReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampReturned(ByVal stampreturnedID As Integer) As String
            ' Sends one integer id and gets back a String. Parsing that text is left to the
            ' caller.
            Dim results() As Object = Me.Invoke("GetStampReturned", New Object() {stampreturnedID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampReturned(ByVal stampreturnedID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single-element array must still be an array, because BeginInvoke always takes
            ' the parameters as an object array.
            Return Me.BeginInvoke("GetStampReturned", New Object() {stampreturnedID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures of the GetStampReturned request surface here as exceptions.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampReturnedAsync(ByVal stampreturnedID As Integer)
            ' Delegates with Nothing as state.
            Me.GetStampReturnedAsync(stampreturnedID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampReturnedAsync(ByVal stampreturnedID As Integer, ByVal userState As Object)
            ' The delegate is reused across calls on this instance.
            If (Me.GetStampReturnedOperationCompleted Is Nothing) Then
                Me.GetStampReturnedOperationCompleted = AddressOf Me.OnGetStampReturnedOperationCompleted
            End If
            ' Shares the "GetStampReturned" name with the synchronous method, so it uses the same
            ' SOAP action and compression extension.
            Me.InvokeAsync("GetStampReturned", New Object() {stampreturnedID}, Me.GetStampReturnedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStampReturnedOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetStampReturnedCompleted, the returned text is lost.
            If (Not (Me.GetStampReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampReturnedCompleted(Me, New GetStampReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSpecialTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSpecialTraining(ByVal specialTrainingId As Integer) As String
            ' The id travels as the only wrapped element. Its name, specialTrainingId, is what the
            ' server matches on.
            Dim results() As Object = Me.Invoke("GetSpecialTraining", New Object() {specialTrainingId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSpecialTraining(ByVal specialTrainingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetSpecialTraining. Pair it with EndGetSpecialTraining.
            Return Me.BeginInvoke("GetSpecialTraining", New Object() {specialTrainingId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSpecialTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call and unpacks element 0 as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSpecialTrainingAsync(ByVal specialTrainingId As Integer)
            ' Forwards with no state.
            Me.GetSpecialTrainingAsync(specialTrainingId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSpecialTrainingAsync(ByVal specialTrainingId As Integer, ByVal userState As Object)
            ' Binds the completion method only once.
            If (Me.GetSpecialTrainingOperationCompleted Is Nothing) Then
                Me.GetSpecialTrainingOperationCompleted = AddressOf Me.OnGetSpecialTrainingOperationCompleted
            End If
            ' The outcome goes to OnGetSpecialTrainingOperationCompleted, then to the event.
            Me.InvokeAsync("GetSpecialTraining", New Object() {specialTrainingId}, Me.GetSpecialTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSpecialTrainingOperationCompleted(ByVal arg As Object)
            ' An unhandled completion is ignored, including any failure.
            If (Not (Me.GetSpecialTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSpecialTrainingCompleted(Me, New GetSpecialTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasScheduledTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function HasScheduledTraining(ByVal trainingType As String, ByVal vendorId As String) As String
            ' Even though the operation asks a yes/no question, the reply is typed as String, so
            ' callers must interpret the returned text rather than receive a Boolean. Both
            ' trainingType and vendorId are strings, sent in that order.
            Dim results() As Object = Me.Invoke("HasScheduledTraining", New Object() {trainingType, vendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginHasScheduledTraining(ByVal trainingType As String, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-value order as the synchronous call.
            Return Me.BeginInvoke("HasScheduledTraining", New Object() {trainingType, vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasScheduledTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' The String conversion mirrors the synchronous method, so the Begin/End style returns
            ' the same text.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasScheduledTrainingAsync(ByVal trainingType As String, ByVal vendorId As String)
            ' Delegates with no correlation state.
            Me.HasScheduledTrainingAsync(trainingType, vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasScheduledTrainingAsync(ByVal trainingType As String, ByVal vendorId As String, ByVal userState As Object)
            ' The delegate is shared by all HasScheduledTrainingAsync calls on this instance.
            If (Me.HasScheduledTrainingOperationCompleted Is Nothing) Then
                Me.HasScheduledTrainingOperationCompleted = AddressOf Me.OnHasScheduledTrainingOperationCompleted
            End If
            ' Request failures reach the HasScheduledTrainingCompleted event's Error rather than
            ' being thrown here.
            Me.InvokeAsync("HasScheduledTraining", New Object() {trainingType, vendorId}, Me.HasScheduledTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasScheduledTrainingOperationCompleted(ByVal arg As Object)
            ' Raises HasScheduledTrainingCompleted only when a handler is attached.
            If (Not (Me.HasScheduledTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasScheduledTrainingCompleted(Me, New HasScheduledTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingNewAttended", RequestElementName:="SaveTrainingNewAttended", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveTrainingNewAttendedResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveTrainingAttended1"),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTrainingAttended(ByVal dateAttendedXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTrainingNewAttendedResult")> String
            ' WebMethodAttribute sets the message name to SaveTrainingAttended1, so this call, and
            ' the Begin and Async forms, must use that name, not the method name. On the wire,
            ' RequestElementName and the return XmlElementAttribute still send
            ' SaveTrainingNewAttended and read SaveTrainingNewAttendedResult. Changing any one of
            ' these names without the others breaks the lookup or the server match.
            Dim results() As Object = Me.Invoke("SaveTrainingAttended1", New Object() {dateAttendedXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTrainingAttended1(ByVal dateAttendedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin and End methods take the SaveTrainingAttended1 suffix because the message
            ' name, not SaveTrainingAttended, identifies the operation for the base class.
            Return Me.BeginInvoke("SaveTrainingAttended1", New Object() {dateAttendedXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTrainingAttended1(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the SaveTrainingNewAttendedResult text sent back by the server.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTrainingAttended1Async(ByVal dateAttendedXml As String)
            ' Forwards to the overload that takes a userState, with Nothing as the state.
            Me.SaveTrainingAttended1Async(dateAttendedXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTrainingAttended1Async(ByVal dateAttendedXml As String, ByVal userState As Object)
            ' The field and completion method also carry the 1 suffix, matching the message name.
            If (Me.SaveTrainingAttended1OperationCompleted Is Nothing) Then
                Me.SaveTrainingAttended1OperationCompleted = AddressOf Me.OnSaveTrainingAttended1OperationCompleted
            End If
            ' The name string must stay SaveTrainingAttended1, the same as in the synchronous
            ' Invoke, or the base class cannot find the operation's metadata.
            Me.InvokeAsync("SaveTrainingAttended1", New Object() {dateAttendedXml}, Me.SaveTrainingAttended1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTrainingAttended1OperationCompleted(ByVal arg As Object)
            ' The event is raised only when SaveTrainingAttended1Completed has subscribers.
            If (Not (Me.SaveTrainingAttended1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTrainingAttended1Completed(Me, New SaveTrainingAttended1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOtherOwnershipStructure", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOtherOwnershipStructure(ByVal otherOwnershipStructure As String) As String
            ' Sends a single String. Its element name, otherOwnershipStructure, is fixed by the
            ' parameter name.
            Dim results() As Object = Me.Invoke("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOtherOwnershipStructure(ByVal otherOwnershipStructure As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the non-blocking request. Pair it with EndSaveOtherOwnershipStructure.
            Return Me.BeginInvoke("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOtherOwnershipStructure(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any request failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOtherOwnershipStructureAsync(ByVal otherOwnershipStructure As String)
            ' Delegates with Nothing as state.
            Me.SaveOtherOwnershipStructureAsync(otherOwnershipStructure, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOtherOwnershipStructureAsync(ByVal otherOwnershipStructure As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance.
            If (Me.SaveOtherOwnershipStructureOperationCompleted Is Nothing) Then
                Me.SaveOtherOwnershipStructureOperationCompleted = AddressOf Me.OnSaveOtherOwnershipStructureOperationCompleted
            End If
            ' Returns immediately. The server's string arrives through
            ' SaveOtherOwnershipStructureCompleted.
            Me.InvokeAsync("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure}, Me.SaveOtherOwnershipStructureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOtherOwnershipStructureOperationCompleted(ByVal arg As Object)
            ' The result is dropped when nothing is subscribed.
            If (Not (Me.SaveOtherOwnershipStructureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOtherOwnershipStructureCompleted(Me, New SaveOtherOwnershipStructureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendor(ByVal vendorId As String) As String
            ' Unlike the integer-keyed Get calls, vendorId is sent as a String. The vendor data
            ' comes back as one String.
            Dim results() As Object = Me.Invoke("GetVendor", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendor(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same GetVendor name, so the same SOAP action and compression extension
            ' apply.
            Return Me.BeginInvoke("GetVendor", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendor(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 as String, or rethrows the failure of the Begin request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorAsync(ByVal vendorId As String)
            ' Passes Nothing as userState to the two-argument GetVendorAsync overload, giving the
            ' handler no token to match this call.
            Me.GetVendorAsync(vendorId, Nothing)
        End Sub
        
    End Class
    
End Namespace
