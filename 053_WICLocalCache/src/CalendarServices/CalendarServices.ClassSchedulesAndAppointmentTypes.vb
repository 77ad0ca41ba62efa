' Client-side SOAP proxy members that call a remote calendar service for class schedules, resource
' schedules, the master calendar list, business hours and appointment types, passing and returning
' XML as plain strings. Each operation is exposed three ways: a blocking call through Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and a pair of event-based Async overloads that go
' through InvokeAsync to a private completion handler, which raises a Completed event. The string
' given to Invoke, BeginInvoke and InvokeAsync is the method's message name, so the two public
' GetResourceSchedules overloads reach different wire operations. The per-operation completion
' delegates are shared instance state, created on first async use and then reused.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalendarServices
    
    Partial Public Class CalendarServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetClassSchedules1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassSchedulesForDate", RequestElementName:="GetClassSchedulesForDate", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetClassSchedulesForDateResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClassSchedules( _
                    ByVal agencyId As String,  _
                    ByVal clinicId As String,  _
                    ByVal resourceId As Integer,  _
                    ByVal startDate As Date,  _
                    ByVal endDate As Date) As <System.Xml.Serialization.XmlElementAttribute("GetClassSchedulesForDateResult")> String
            ' Invoke finds the web method by the message name GetClassSchedules1 and writes the
            ' array by position into the GetClassSchedulesForDate request element, so the array
            ' must follow the signature's order: for a resourceId of 7, the third child element
            ' carries 7. The call blocks until the response arrives, and a SOAP fault shows up
            ' here as an exception.
            Dim results() As Object = Me.Invoke("GetClassSchedules1", New Object() {agencyId, clinicId, resourceId, startDate, endDate})
            ' The wrapped response gives a one-element array whose first slot holds the
            ' deserialized GetClassSchedulesForDateResult value, converted to String for the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClassSchedules1(ByVal agencyId As String, ByVal clinicId As String, ByVal resourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the IAsyncResult that must
            ' later be passed to EndGetClassSchedules1; callback runs when the response is ready,
            ' and asyncState travels on the IAsyncResult.
            Return Me.BeginInvoke("GetClassSchedules1", New Object() {agencyId, clinicId, resourceId, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClassSchedules1(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call started by BeginGetClassSchedules1 if it is still
            ' running and rethrows any failure from it, so each Begin call needs a matching End
            ' call to read the result or observe the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClassSchedules1Async(ByVal agencyId As String, ByVal clinicId As String, ByVal resourceId As Integer, ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards with a Nothing user state, so a completion handler cannot tell calls made
            ' through this overload apart by their state.
            Me.GetClassSchedules1Async(agencyId, clinicId, resourceId, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClassSchedules1Async(ByVal agencyId As String, ByVal clinicId As String, ByVal resourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in a field, so later calls
            ' reuse one delegate instead of allocating a new one each time.
            If (Me.GetClassSchedules1OperationCompleted Is Nothing) Then
                Me.GetClassSchedules1OperationCompleted = AddressOf Me.OnGetClassSchedules1OperationCompleted
            End If
            ' InvokeAsync sends the request without blocking and, when it finishes, delivers
            ' InvokeCompletedEventArgs to the delegate through the synchronization context
            ' captured at the start, so handlers run on the starting thread's context, for example
            ' a UI thread; userState comes back in those arguments so the handler can match each
            ' completion to its call.
            Me.InvokeAsync("GetClassSchedules1", New Object() {agencyId, clinicId, resourceId, startDate, endDate}, Me.GetClassSchedules1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs from InvokeAsync and republishes it as the typed
        ''' GetClassSchedules1Completed event, copying the results, error, cancellation flag and
        ''' user state unchanged.
        ''' </summary>
        Private Sub OnGetClassSchedules1OperationCompleted(ByVal arg As Object)
            ' GetClassSchedules1CompletedEvent is the hidden backing field VB creates for the
            ' event; with no handler attached, the method returns without building event arguments
            ' and the result is dropped.
            If (Not (Me.GetClassSchedules1CompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because the callback has the
                ' SendOrPostCallback shape, so it is cast back to the arguments InvokeAsync
                ' supplied.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole so the typed event arguments can read the returned
                ' string from it; handlers should check Error and Cancelled first, because a
                ' result is only meaningful on success.
                RaiseEvent GetClassSchedules1Completed(Me, New GetClassSchedules1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveClassSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveClassSchedule(ByVal classScheduleHourXml As String) As String
            ' No RequestElementName is set, so the request element takes the method name
            ' SaveClassSchedule, and the caller's XML is sent as an escaped string value rather
            ' than as structured XML.
            Dim results() As Object = Me.Invoke("SaveClassSchedule", New Object() {classScheduleHourXml})
            ' The first result slot holds the string the service returns for the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveClassSchedule(ByVal classScheduleHourXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the save; the returned IAsyncResult must be handed to
            ' EndSaveClassSchedule.
            Return Me.BeginInvoke("SaveClassSchedule", New Object() {classScheduleHourXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveClassSchedule(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save finishes, then returns its string or rethrows its fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClassScheduleAsync(ByVal classScheduleHourXml As String)
            ' Delegates to the full overload with no user state.
            Me.SaveClassScheduleAsync(classScheduleHourXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClassScheduleAsync(ByVal classScheduleHourXml As String, ByVal userState As Object)
            ' The same lazy creation of a reusable completion delegate as the other Async methods.
            If (Me.SaveClassScheduleOperationCompleted Is Nothing) Then
                Me.SaveClassScheduleOperationCompleted = AddressOf Me.OnSaveClassScheduleOperationCompleted
            End If
            ' The message name here matches the method name because this operation has no overload
            ' that needs a distinct one.
            Me.InvokeAsync("SaveClassSchedule", New Object() {classScheduleHourXml}, Me.SaveClassScheduleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SaveClassScheduleAsync, delivered through the captured context.
        ''' </summary>
        Private Sub OnSaveClassScheduleOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing is subscribed to
            ' SaveClassScheduleCompleted.
            If (Not (Me.SaveClassScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The saved result travels inside Results for the typed arguments to read.
                RaiseEvent SaveClassScheduleCompleted(Me, New SaveClassScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteClassSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteClassSchedule(ByVal classScheduleXml As String)
            ' The operation returns nothing, so Invoke's result array is ignored; a normal return
            ' means success, and a fault surfaces as an exception.
            Me.Invoke("DeleteClassSchedule", New Object() {classScheduleXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteClassSchedule(ByVal classScheduleXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking delete; pair it with EndDeleteClassSchedule.
            Return Me.BeginInvoke("DeleteClassSchedule", New Object() {classScheduleXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteClassSchedule(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, but EndInvoke is still needed so any fault from the delete is
            ' rethrown to the caller.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteClassScheduleAsync(ByVal classScheduleXml As String)
            ' Forwards with a Nothing user state.
            Me.DeleteClassScheduleAsync(classScheduleXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteClassScheduleAsync(ByVal classScheduleXml As String, ByVal userState As Object)
            ' Lazily creates the shared completion delegate for deletes.
            If (Me.DeleteClassScheduleOperationCompleted Is Nothing) Then
                Me.DeleteClassScheduleOperationCompleted = AddressOf Me.OnDeleteClassScheduleOperationCompleted
            End If
            ' The class-schedule XML is the only payload, sent as a string.
            Me.InvokeAsync("DeleteClassSchedule", New Object() {classScheduleXml}, Me.DeleteClassScheduleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for DeleteClassScheduleAsync.
        ''' </summary>
        Private Sub OnDeleteClassScheduleOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is dropped silently, including any error it
            ' carried.
            If (Not (Me.DeleteClassScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough here because there is no result to
                ' carry, so handlers see only error, cancellation and user state.
                RaiseEvent DeleteClassScheduleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetResourceSchedules1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetResourceSchedules", RequestElementName:="GetResourceSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetResourceSchedulesResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetResourceSchedules( _
                    ByVal agencyId As String,  _
                    ByVal clinicId As String) As <System.Xml.Serialization.XmlElementAttribute("GetResourceSchedulesResult")> String
            ' The message name GetResourceSchedules1 picks this two-argument overload and sends a
            ' GetResourceSchedules request element, keeping it apart from the five-argument
            ' overload with the same public name.
            Dim results() As Object = Me.Invoke("GetResourceSchedules1", New Object() {agencyId, clinicId})
            ' The first slot holds the GetResourceSchedulesResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetResourceSchedules1(ByVal agencyId As String, ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin method carries the numbered name because the two public overloads need
            ' separate asynchronous members.
            Return Me.BeginInvoke("GetResourceSchedules1", New Object() {agencyId, clinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetResourceSchedules1(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call begun by BeginGetResourceSchedules1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetResourceSchedules1Async(ByVal agencyId As String, ByVal clinicId As String)
            ' Forwards with a Nothing user state.
            Me.GetResourceSchedules1Async(agencyId, clinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetResourceSchedules1Async(ByVal agencyId As String, ByVal clinicId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for this overload only; the five-argument
            ' overload keeps its own.
            If (Me.GetResourceSchedules1OperationCompleted Is Nothing) Then
                Me.GetResourceSchedules1OperationCompleted = AddressOf Me.OnGetResourceSchedules1OperationCompleted
            End If
            ' Only agency and clinic are sent; there is no date range or resource filter in this
            ' call.
            Me.InvokeAsync("GetResourceSchedules1", New Object() {agencyId, clinicId}, Me.GetResourceSchedules1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetResourceSchedules1Async.
        ''' </summary>
        Private Sub OnGetResourceSchedules1OperationCompleted(ByVal arg As Object)
            ' Returns without building event arguments when GetResourceSchedules1Completed has no
            ' handlers.
            If (Not (Me.GetResourceSchedules1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies every field of the completion into the typed event arguments.
                RaiseEvent GetResourceSchedules1Completed(Me, New GetResourceSchedules1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetResourceSchedules2"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetResourceSchedulesForResourceId", RequestElementName:="GetResourceSchedulesForResourceId", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetResourceSchedulesForResourceIdResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetResourceSchedules( _
                    ByVal agencyId As String,  _
                    ByVal clinicId As String,  _
                    ByVal startDate As Date,  _
                    ByVal endDate As Date,  _
                    ByVal resourceId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetResourceSchedulesForResourceIdResult")> String
            ' Here resourceId comes last, matching this overload's signature and unlike
            ' GetClassSchedules where it is third: for resource 3, the array is agencyId,
            ' clinicId, startDate, endDate, 3 under a GetResourceSchedulesForResourceId element,
            ' and swapping positions would send dates and ids under the wrong element names.
            Dim results() As Object = Me.Invoke("GetResourceSchedules2", New Object() {agencyId, clinicId, startDate, endDate, resourceId})
            ' The first slot holds the GetResourceSchedulesForResourceIdResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetResourceSchedules2(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking call, with callback and asyncState
            ' outside the payload.
            Return Me.BeginInvoke("GetResourceSchedules2", New Object() {agencyId, clinicId, startDate, endDate, resourceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetResourceSchedules2(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed and rethrows faults from the call begun by
            ' BeginGetResourceSchedules2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetResourceSchedules2Async(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer)
            ' Forwards with a Nothing user state.
            Me.GetResourceSchedules2Async(agencyId, clinicId, startDate, endDate, resourceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetResourceSchedules2Async(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal userState As Object)
            ' A separate lazily created delegate, so the two overloads raise separate Completed
            ' events.
            If (Me.GetResourceSchedules2OperationCompleted Is Nothing) Then
                Me.GetResourceSchedules2OperationCompleted = AddressOf Me.OnGetResourceSchedules2OperationCompleted
            End If
            ' The payload order matches the signature, with resourceId last.
            Me.InvokeAsync("GetResourceSchedules2", New Object() {agencyId, clinicId, startDate, endDate, resourceId}, Me.GetResourceSchedules2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetResourceSchedules2Async.
        ''' </summary>
        Private Sub OnGetResourceSchedules2OperationCompleted(ByVal arg As Object)
            ' Does nothing when GetResourceSchedules2Completed has no handlers.
            If (Not (Me.GetResourceSchedules2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results in the typed arguments for the five-argument overload.
                RaiseEvent GetResourceSchedules2Completed(Me, New GetResourceSchedules2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetMasterCalendarList", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMasterCalendarList(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' With no RequestElementName, the request element is GetMasterCalendarList; the call
            ' is scoped by agency and a date range only, and the Date values are written as XML
            ' dateTime values.
            Dim results() As Object = Me.Invoke("GetMasterCalendarList", New Object() {agencyId, startDate, endDate})
            ' The first slot holds the returned calendar-list string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMasterCalendarList(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; pair it with EndGetMasterCalendarList.
            Return Me.BeginInvoke("GetMasterCalendarList", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMasterCalendarList(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the list string or rethrows the call's fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMasterCalendarListAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetMasterCalendarListAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMasterCalendarListAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.GetMasterCalendarListOperationCompleted Is Nothing) Then
                Me.GetMasterCalendarListOperationCompleted = AddressOf Me.OnGetMasterCalendarListOperationCompleted
            End If
            ' Sends agency, start and end in signature order.
            Me.InvokeAsync("GetMasterCalendarList", New Object() {agencyId, startDate, endDate}, Me.GetMasterCalendarListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetMasterCalendarListAsync.
        ''' </summary>
        Private Sub OnGetMasterCalendarListOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.GetMasterCalendarListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the results to the typed event arguments unchanged.
                RaiseEvent GetMasterCalendarListCompleted(Me, New GetMasterCalendarListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetSchedules1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetResourceSchedulesForAppointmentIds", RequestElementName:="GetResourceSchedulesForAppointmentIds", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetResourceSchedulesForAppointmentIdsResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSchedules(ByVal appointmentIds() As Object, ByVal type As String) As <System.Xml.Serialization.XmlElementAttribute("GetResourceSchedulesForAppointmentIdsResult")> String
            ' The public name GetSchedules maps through the message name GetSchedules1 to a
            ' GetResourceSchedulesForAppointmentIds request; because appointmentIds is Object(),
            ' each item is written with its runtime type, so items must be types the XML
            ' serializer knows, such as Integer or String.
            Dim results() As Object = Me.Invoke("GetSchedules1", New Object() {appointmentIds, type})
            ' The first slot holds the GetResourceSchedulesForAppointmentIdsResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSchedules1(ByVal appointmentIds() As Object, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the id array is passed as one element of the argument array, not
            ' spread out.
            Return Me.BeginInvoke("GetSchedules1", New Object() {appointmentIds, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSchedules1(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the schedule string or rethrows the call's fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSchedules1Async(ByVal appointmentIds() As Object, ByVal type As String)
            ' Forwards with a Nothing user state.
            Me.GetSchedules1Async(appointmentIds, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSchedules1Async(ByVal appointmentIds() As Object, ByVal type As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.GetSchedules1OperationCompleted Is Nothing) Then
                Me.GetSchedules1OperationCompleted = AddressOf Me.OnGetSchedules1OperationCompleted
            End If
            ' Wraps appointmentIds itself as the first argument, so the array reaches the service
            ' as a single list parameter next to type.
            Me.InvokeAsync("GetSchedules1", New Object() {appointmentIds, type}, Me.GetSchedules1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetSchedules1Async.
        ''' </summary>
        Private Sub OnGetSchedules1OperationCompleted(ByVal arg As Object)
            ' Returns early when GetSchedules1Completed has no handlers.
            If (Not (Me.GetSchedules1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion into the typed event arguments.
                RaiseEvent GetSchedules1Completed(Me, New GetSchedules1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DefineBusinessHours", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DefineBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal isOverwrite As Boolean) As String
            ' Sends nine arguments in signature order; startTime, endTime, selectedWeeks and
            ' selectedDays pass through as strings this proxy never parses, and isOverwrite is
            ' written as an XML boolean.
            Dim results() As Object = Me.Invoke("DefineBusinessHours", New Object() {agencyId, clinicId, startDate, endDate, startTime, endTime, selectedWeeks, selectedDays, isOverwrite})
            ' The first slot holds the string the service returns for the business-hours request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDefineBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal isOverwrite As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same nine-argument payload without blocking; pair it with
            ' EndDefineBusinessHours.
            Return Me.BeginInvoke("DefineBusinessHours", New Object() {agencyId, clinicId, startDate, endDate, startTime, endTime, selectedWeeks, selectedDays, isOverwrite}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDefineBusinessHours(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the result string or rethrows the call's fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DefineBusinessHoursAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal isOverwrite As Boolean)
            ' Forwards with a Nothing user state.
            Me.DefineBusinessHoursAsync(agencyId, clinicId, startDate, endDate, startTime, endTime, selectedWeeks, selectedDays, isOverwrite, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DefineBusinessHoursAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal isOverwrite As Boolean, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.DefineBusinessHoursOperationCompleted Is Nothing) Then
                Me.DefineBusinessHoursOperationCompleted = AddressOf Me.OnDefineBusinessHoursOperationCompleted
            End If
            ' The argument order must stay aligned with the signature, because the serializer maps
            ' by position.
            Me.InvokeAsync("DefineBusinessHours", New Object() {agencyId, clinicId, startDate, endDate, startTime, endTime, selectedWeeks, selectedDays, isOverwrite}, Me.DefineBusinessHoursOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for DefineBusinessHoursAsync.
        ''' </summary>
        Private Sub OnDefineBusinessHoursOperationCompleted(ByVal arg As Object)
            ' Returns early when DefineBusinessHoursCompleted has no handlers.
            If (Not (Me.DefineBusinessHoursCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion into the typed event arguments.
                RaiseEvent DefineBusinessHoursCompleted(Me, New DefineBusinessHoursCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveAppointmentType", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub SaveAppointmentType(ByVal appointmentTypeXml As String)
            ' No return value; a normal return means the service accepted the appointment-type XML
            ' without a fault.
            Me.Invoke("SaveAppointmentType", New Object() {appointmentTypeXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveAppointmentType(ByVal appointmentTypeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking save; pair it with EndSaveAppointmentType.
            Return Me.BeginInvoke("SaveAppointmentType", New Object() {appointmentTypeXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveAppointmentType(ByVal asyncResult As System.IAsyncResult)
            ' Called only to finish the call and rethrow any fault, since nothing is returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAppointmentTypeAsync(ByVal appointmentTypeXml As String)
            ' Forwards with a Nothing user state.
            Me.SaveAppointmentTypeAsync(appointmentTypeXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAppointmentTypeAsync(ByVal appointmentTypeXml As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.SaveAppointmentTypeOperationCompleted Is Nothing) Then
                Me.SaveAppointmentTypeOperationCompleted = AddressOf Me.OnSaveAppointmentTypeOperationCompleted
            End If
            ' The appointment-type XML is the only payload, sent as a string.
            Me.InvokeAsync("SaveAppointmentType", New Object() {appointmentTypeXml}, Me.SaveAppointmentTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for SaveAppointmentTypeAsync.
        ''' </summary>
        Private Sub OnSaveAppointmentTypeOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion, including any error, is dropped.
            If (Not (Me.SaveAppointmentTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because the save returns no data.
                RaiseEvent SaveAppointmentTypeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteAppointmentType", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteAppointmentType(ByVal appointmentTypeXml As String)
            ' No return value; only a fault, raised here as an exception, signals failure of the
            ' delete.
            Me.Invoke("DeleteAppointmentType", New Object() {appointmentTypeXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteAppointmentType(ByVal appointmentTypeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking delete; pair it with EndDeleteAppointmentType.
            Return Me.BeginInvoke("DeleteAppointmentType", New Object() {appointmentTypeXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteAppointmentType(ByVal asyncResult As System.IAsyncResult)
            ' Finishes the call and rethrows any fault; there is no result to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteAppointmentTypeAsync(ByVal appointmentTypeXml As String)
            ' Forwards with a Nothing user state.
            Me.DeleteAppointmentTypeAsync(appointmentTypeXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteAppointmentTypeAsync(ByVal appointmentTypeXml As String, ByVal userState As Object)
            ' Creates the completion delegate on first use and reuses it for later deletes.
            If (Me.DeleteAppointmentTypeOperationCompleted Is Nothing) Then
                Me.DeleteAppointmentTypeOperationCompleted = AddressOf Me.OnDeleteAppointmentTypeOperationCompleted
            End If
            ' Sends the appointment-type XML under the DeleteAppointmentType message name.
            Me.InvokeAsync("DeleteAppointmentType", New Object() {appointmentTypeXml}, Me.DeleteAppointmentTypeOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
