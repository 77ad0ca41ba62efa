' A SOAP client proxy for a remote calendar service, covering checks for whether appointments are
' booked, a resource-column lookup, and saving and deleting holidays. Each operation offers three
' ways to call it: a blocking call, a Begin/End pair built on IAsyncResult, and an event-based
' Async method whose completion is routed through a private handler that raises a matching
' Completed event. All three variants pass the operation name as a string to the base
' SoapHttpClientProtocol. The base class uses that name to find the synchronous method's SOAP
' attributes and parameter list. The only state shared across calls is the lazily created
' completion delegate for each operation and the event handlers attached to this instance.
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
        
        ''' <summary>
        ''' Both attributes sit on the synchronous method, but the Begin and Async variants also use
        ''' them. The base class looks up the method by the name string passed to Invoke, so
        ''' renaming this method without changing that string breaks every variant of the operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/AppointmentsScheduledForDate", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppointmentsScheduledForDate(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date) As Boolean
            ' The object array must list the arguments in the same order as this method's
            ' parameters. The serializer maps them by position to agencyID, clinicID and
            ' appointmentDate. A SOAP fault from the server surfaces here as an exception instead
            ' of a return value.
            Dim results() As Object = Me.Invoke("AppointmentsScheduledForDate", New Object() {agencyID, clinicID, appointmentDate})
            ' A Boolean response produces a one-element array, so index 0 holds the return value.
            ' Under Option Strict Off, CType of Nothing to Boolean would yield False rather than
            ' throw.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The caller must pass the
        ''' returned IAsyncResult to EndAppointmentsScheduledForDate to get the answer or the
        ''' exception.
        ''' </summary>
        Public Function BeginAppointmentsScheduledForDate(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AppointmentsScheduledForDate", New Object() {agencyID, clinicID, appointmentDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the request started by BeginAppointmentsScheduledForDate
        ''' finishes. Any error from the call is raised here rather than in the Begin method.
        ''' </summary>
        Public Function EndAppointmentsScheduledForDate(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The base class then tracks this call under the null state,
        ''' so a second overlapping call without its own state object is rejected.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForDateAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date)
            Me.AppointmentsScheduledForDateAsync(agencyID, clinicID, appointmentDate, Nothing)
        End Sub
        
        Public Overloads Sub AppointmentsScheduledForDateAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in the field for
            ' reuse. Later calls skip this branch and hand the same delegate to InvokeAsync.
            If (Me.AppointmentsScheduledForDateOperationCompleted Is Nothing) Then
                Me.AppointmentsScheduledForDateOperationCompleted = AddressOf Me.OnAppointmentsScheduledForDateOperationCompleted
            End If
            ' InvokeAsync returns at once. On completion, the base class calls the stored delegate
            ' through the captured synchronization context, which in a UI app means the UI thread.
            Me.InvokeAsync("AppointmentsScheduledForDate", New Object() {agencyID, clinicID, appointmentDate}, Me.AppointmentsScheduledForDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data as a plain Object, repackages it and raises
        ''' the public event.
        ''' </summary>
        Private Sub OnAppointmentsScheduledForDateOperationCompleted(ByVal arg As Object)
            ' AppointmentsScheduledForDateCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. Not binds looser than Is, so this reads "not (field Is
            ' Nothing)" and skips all work when no handler is attached.
            If (Not (Me.AppointmentsScheduledForDateCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class always passes InvokeCompletedEventArgs to this
                ' callback. Any other type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, the Error, the Cancelled flag and the caller's userState
                ' are all forwarded unchanged. Handlers must check Error and Cancelled before
                ' trusting the result.
                RaiseEvent AppointmentsScheduledForDateCompleted(Me, New AppointmentsScheduledForDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the date-only check, with two extra time bounds. The attribute order
        ''' differs from the previous operation, which has no effect on behaviour.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/AppointmentsScheduledForDateTime", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function AppointmentsScheduledForDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal startTime As String, ByVal endTime As String) As Boolean
            ' startTime and endTime travel as plain strings and are not parsed or validated on the
            ' client. The server alone decides their format, for example "09:00" versus "9:00 AM".
            Dim results() As Object = Me.Invoke("AppointmentsScheduledForDateTime", New Object() {agencyID, clinicID, appointmentDate, startTime, endTime})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The argument array must stay identical to the one built in the synchronous method.
        ''' Otherwise the request body would not match the parameters the base class reads from that
        ''' method.
        ''' </summary>
        Public Function BeginAppointmentsScheduledForDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AppointmentsScheduledForDateTime", New Object() {agencyID, clinicID, appointmentDate, startTime, endTime}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke returns the same one-element array as Invoke, so the Boolean is taken from
        ''' index 0 in the same way.
        ''' </summary>
        Public Function EndAppointmentsScheduledForDateTime(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Defaults userState to Nothing. Callers who need overlapping date-time checks should use
        ''' the next overload and supply a distinct state object for each.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForDateTimeAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal startTime As String, ByVal endTime As String)
            Me.AppointmentsScheduledForDateTimeAsync(agencyID, clinicID, appointmentDate, startTime, endTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is carried through to the Completed event. It is also the key for cancelling
        ''' this particular call through the base class's CancelAsync.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForDateTimeAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal userState As Object)
            If (Me.AppointmentsScheduledForDateTimeOperationCompleted Is Nothing) Then
                Me.AppointmentsScheduledForDateTimeOperationCompleted = AddressOf Me.OnAppointmentsScheduledForDateTimeOperationCompleted
            End If
            ' The five values are copied into a new array at call time. Changing the string
            ' arguments after this line does not affect the request in flight.
            Me.InvokeAsync("AppointmentsScheduledForDateTime", New Object() {agencyID, clinicID, appointmentDate, startTime, endTime}, Me.AppointmentsScheduledForDateTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished AppointmentsScheduledForDateTime request, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnAppointmentsScheduledForDateTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.AppointmentsScheduledForDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the outcome from the event args built here. If Error is set, the
                ' Results array is not a usable answer.
                RaiseEvent AppointmentsScheduledForDateTimeCompleted(Me, New AppointmentsScheduledForDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This check narrows the earlier date-level one to a single appointment resource.
        ''' includeClasses is a flag forwarded as-is to the server.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/AppointmentsScheduledForResource", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppointmentsScheduledForResource(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean) As Boolean
            ' appointmentResourceID is a String here, while GetResourceColumn takes the resource
            ' ID as an Integer. Callers converting between the two must keep the formats
            ' consistent.
            Dim results() As Object = Me.Invoke("AppointmentsScheduledForResource", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The callback runs on a thread-pool thread when the response arrives. Unlike the Async
        ''' variant, it does not go through the synchronization context.
        ''' </summary>
        Public Function BeginAppointmentsScheduledForResource(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AppointmentsScheduledForResource", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called exactly once for the IAsyncResult from
        ''' BeginAppointmentsScheduledForResource to collect the result or rethrow the failure.
        ''' </summary>
        Public Function EndAppointmentsScheduledForResource(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' A convenience overload that forwards with a null state. The full overload below does the
        ''' work.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForResourceAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean)
            Me.AppointmentsScheduledForResourceAsync(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares its lazy delegate pattern with the other operations. Each operation has its own
        ''' delegate field, so completions never cross between operations.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForResourceAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal userState As Object)
            If (Me.AppointmentsScheduledForResourceOperationCompleted Is Nothing) Then
                Me.AppointmentsScheduledForResourceOperationCompleted = AddressOf Me.OnAppointmentsScheduledForResourceOperationCompleted
            End If
            ' The array order here (date, resource, includeClasses) must follow the synchronous
            ' signature, not the order of the Begin method's leading parameters.
            Me.InvokeAsync("AppointmentsScheduledForResource", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses}, Me.AppointmentsScheduledForResourceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event handlers attached after a request starts still receive its completion, because the
        ''' handler check happens only when the response arrives.
        ''' </summary>
        Private Sub OnAppointmentsScheduledForResourceOperationCompleted(ByVal arg As Object)
            If (Not (Me.AppointmentsScheduledForResourceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppointmentsScheduledForResourceCompleted(Me, New AppointmentsScheduledForResourceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two concatenated literals. The joined string must still
        ''' read exactly "...AppointmentsScheduledForResourceDateTime", or the server will not match
        ''' the SOAP action.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/AppointmentsScheduledForResourceD"& _ 
            "ateTime", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppointmentsScheduledForResourceDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String) As Boolean
            ' The seven arguments cover every narrowing used by the earlier checks: date,
            ' resource, classes flag and time window.
            Dim results() As Object = Me.Invoke("AppointmentsScheduledForResourceDateTime", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes the same seven arguments plus callback and state. Only the first seven are
        ''' serialized, and the last two stay on the client.
        ''' </summary>
        Public Function BeginAppointmentsScheduledForResourceDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AppointmentsScheduledForResourceDateTime", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the server's Boolean. A transport or SOAP failure from the Begin call is thrown
        ''' here instead.
        ''' </summary>
        Public Function EndAppointmentsScheduledForResourceDateTime(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState. Two overlapping calls through this overload collide
        ''' on the shared null state.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForResourceDateTimeAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String)
            Me.AppointmentsScheduledForResourceDateTimeAsync(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate check and assignment are not synchronized. Two threads racing here would at
        ''' worst both assign an equivalent delegate.
        ''' </summary>
        Public Overloads Sub AppointmentsScheduledForResourceDateTimeAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String, ByVal userState As Object)
            If (Me.AppointmentsScheduledForResourceDateTimeOperationCompleted Is Nothing) Then
                Me.AppointmentsScheduledForResourceDateTimeOperationCompleted = AddressOf Me.OnAppointmentsScheduledForResourceDateTimeOperationCompleted
            End If
            ' The completion delegate passed here is the field value set just above, so the
            ' private handler below is always the one invoked.
            Me.InvokeAsync("AppointmentsScheduledForResourceDateTime", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime}, Me.AppointmentsScheduledForResourceDateTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's Object-typed callback to the strongly typed
        ''' AppointmentsScheduledForResourceDateTimeCompleted event.
        ''' </summary>
        Private Sub OnAppointmentsScheduledForResourceDateTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.AppointmentsScheduledForResourceDateTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppointmentsScheduledForResourceDateTimeCompleted(Me, New AppointmentsScheduledForResourceDateTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request fields match AppointmentsScheduledForResourceDateTime exactly, but this call
        ''' targets a different SOAP action, so the server may judge the time window differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/IsApptScheduledForDuration", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsApptScheduledForDuration(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String) As Boolean
            ' Because the parameter list is identical to the previous operation's, only the
            ' operation name string tells the two apart. Copying the wrong name silently calls the
            ' other server method.
            Dim results() As Object = Me.Invoke("IsApptScheduledForDuration", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The state object given here comes back in the IAsyncResult's AsyncState for use in the
        ''' callback.
        ''' </summary>
        Public Function BeginIsApptScheduledForDuration(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsApptScheduledForDuration", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Boolean arrives in the same single-element array as the synchronous call.
        ''' </summary>
        Public Function EndIsApptScheduledForDuration(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Uses a null user state and cannot be cancelled on its own without affecting other
        ''' null-state calls.
        ''' </summary>
        Public Overloads Sub IsApptScheduledForDurationAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String)
            Me.IsApptScheduledForDurationAsync(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object is echoed back unchanged in the IsApptScheduledForDurationCompleted
        ''' event args.
        ''' </summary>
        Public Overloads Sub IsApptScheduledForDurationAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String, ByVal userState As Object)
            If (Me.IsApptScheduledForDurationOperationCompleted Is Nothing) Then
                Me.IsApptScheduledForDurationOperationCompleted = AddressOf Me.OnIsApptScheduledForDurationOperationCompleted
            End If
            ' The request is queued through the base class, and the method returns before any
            ' network work completes.
            Me.InvokeAsync("IsApptScheduledForDuration", New Object() {agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime}, Me.IsApptScheduledForDurationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing if no handler is attached. The result of such a call is then dropped
        ''' without notice.
        ''' </summary>
        Private Sub OnIsApptScheduledForDurationOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsApptScheduledForDurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsApptScheduledForDurationCompleted(Me, New IsApptScheduledForDurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This check identifies the participant by statewicid alone, without agency or clinic. The
        ''' action URI is split mid-word across two literals that must join to
        ''' "...IsAppointmentScheduledByStatewicid".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/IsAppointmentScheduledByStatewici"& _ 
            "d", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsAppointmentScheduledByStatewicid(ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal duration As Integer) As Boolean
            ' duration is sent as a plain integer with no unit conversion on the client.
            ' appointmenttime is likewise a raw string.
            Dim results() As Object = Me.Invoke("IsAppointmentScheduledByStatewicid", New Object() {statewicid, appointmentDate, appointmenttime, duration})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The argument array has four entries, in the same order as the synchronous method's
        ''' parameters.
        ''' </summary>
        Public Function BeginIsAppointmentScheduledByStatewicid(ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal duration As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsAppointmentScheduledByStatewicid", New Object() {statewicid, appointmentDate, appointmenttime, duration}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke must receive the IAsyncResult from BeginIsAppointmentScheduledByStatewicid.
        ''' One from another operation would not yield this operation's result.
        ''' </summary>
        Public Function EndIsAppointmentScheduledByStatewicid(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with a null userState.
        ''' </summary>
        Public Overloads Sub IsAppointmentScheduledByStatewicidAsync(ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal duration As Integer)
            Me.IsAppointmentScheduledByStatewicidAsync(statewicid, appointmentDate, appointmenttime, duration, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own completion delegate field, independent of the other operations' fields.
        ''' </summary>
        Public Overloads Sub IsAppointmentScheduledByStatewicidAsync(ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal duration As Integer, ByVal userState As Object)
            If (Me.IsAppointmentScheduledByStatewicidOperationCompleted Is Nothing) Then
                Me.IsAppointmentScheduledByStatewicidOperationCompleted = AddressOf Me.OnIsAppointmentScheduledByStatewicidOperationCompleted
            End If
            ' As in every Async method, the argument array is rebuilt here and not shared with the
            ' synchronous path.
            Me.InvokeAsync("IsAppointmentScheduledByStatewicid", New Object() {statewicid, appointmentDate, appointmenttime, duration}, Me.IsAppointmentScheduledByStatewicidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in IsAppointmentScheduledByStatewicidCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnIsAppointmentScheduledByStatewicidOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsAppointmentScheduledByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsAppointmentScheduledByStatewicidCompleted(Me, New IsAppointmentScheduledByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only query in this class that returns text instead of a Boolean. It mixes String
        ''' identifiers with Integer type and resource IDs.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetResourceColumn", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResourceColumn(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer) As String
            ' appointmentTypeID and appointmentResourceID are boxed Integers, serialized as
            ' numbers instead of text.
            Dim results() As Object = Me.Invoke("GetResourceColumn", New Object() {agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID})
            ' Converts the first result to String. A null response element gives Nothing, which
            ' callers should handle before using the value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup, and EndGetResourceColumn later returns the String.
        ''' </summary>
        Public Function BeginGetResourceColumn(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResourceColumn", New Object() {agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unlike the other End methods, this one returns String, so the cast at index 0 targets
        ''' String.
        ''' </summary>
        Public Function EndGetResourceColumn(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A shorthand overload that passes Nothing for the user state.
        ''' </summary>
        Public Overloads Sub GetResourceColumnAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer)
            Me.GetResourceColumnAsync(agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazy completion-delegate pattern used by every other Async method.
        ''' </summary>
        Public Overloads Sub GetResourceColumnAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer, ByVal userState As Object)
            If (Me.GetResourceColumnOperationCompleted Is Nothing) Then
                Me.GetResourceColumnOperationCompleted = AddressOf Me.OnGetResourceColumnOperationCompleted
            End If
            ' The seven-argument order (agency, clinic, statewicid, date, time, type, resource)
            ' must follow GetResourceColumn's parameter order.
            Me.InvokeAsync("GetResourceColumn", New Object() {agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID}, Me.GetResourceColumnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetResourceColumnCompleted with the raw Results array, from which the string is
        ''' read.
        ''' </summary>
        Private Sub OnGetResourceColumnOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResourceColumnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResourceColumnCompleted(Me, New GetResourceColumnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A one-way update: the synchronous method is a Sub, so no result is read back. Only a
        ''' thrown exception signals failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveHolidays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub SaveHolidays(ByVal AgencyID As String, ByVal Clinics() As Object, ByVal HolidayDate As Date, ByVal Description As String)
            ' Clinics is sent as an Object array. Each element is serialized with its runtime
            ' type, so every entry must be a type the XML serializer can write.
            Me.Invoke("SaveHolidays", New Object() {AgencyID, Clinics, HolidayDate, Description})
        End Sub
        
        ''' <summary>
        ''' The Begin form returns an IAsyncResult only for completion tracking, since the operation
        ''' carries no return value.
        ''' </summary>
        Public Function BeginSaveHolidays(ByVal AgencyID As String, ByVal Clinics() As Object, ByVal HolidayDate As Date, ByVal Description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHolidays", New Object() {AgencyID, Clinics, HolidayDate, Description}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Called only to wait for completion and surface errors. The returned array is discarded.
        ''' </summary>
        Public Sub EndSaveHolidays(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Defaults userState to Nothing and forwards to the full overload.
        ''' </summary>
        Public Overloads Sub SaveHolidaysAsync(ByVal AgencyID As String, ByVal Clinics() As Object, ByVal HolidayDate As Date, ByVal Description As String)
            Me.SaveHolidaysAsync(AgencyID, Clinics, HolidayDate, Description, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once per instance and reuses it for every later
        ''' SaveHolidaysAsync call.
        ''' </summary>
        Public Overloads Sub SaveHolidaysAsync(ByVal AgencyID As String, ByVal Clinics() As Object, ByVal HolidayDate As Date, ByVal Description As String, ByVal userState As Object)
            If (Me.SaveHolidaysOperationCompleted Is Nothing) Then
                Me.SaveHolidaysOperationCompleted = AddressOf Me.OnSaveHolidaysOperationCompleted
            End If
            ' Clinics is placed in the request array as the same reference the caller passed, so
            ' changing that array before the request is sent could change what is sent.
            Me.InvokeAsync("SaveHolidays", New Object() {AgencyID, Clinics, HolidayDate, Description}, Me.SaveHolidaysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when SaveHolidays finishes and notifies subscribers only if any are attached.
        ''' </summary>
        Private Sub OnSaveHolidaysOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHolidaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so this uses the plain AsyncCompletedEventArgs with just
                ' Error, Cancelled and the user state instead of a typed args class.
                RaiseEvent SaveHolidaysCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes holidays by agency and date only. No clinic list is sent, unlike SaveHolidays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteHolidays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteHolidays(ByVal AgencyID As String, ByVal HolidayDate As Date)
            ' The return array is ignored, and success is signalled only by the absence of an
            ' exception.
            Me.Invoke("DeleteHolidays", New Object() {AgencyID, HolidayDate})
        End Sub
        
        ''' <summary>
        ''' Starts the delete without blocking. EndDeleteHolidays must be called to observe any
        ''' failure.
        ''' </summary>
        Public Function BeginDeleteHolidays(ByVal AgencyID As String, ByVal HolidayDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteHolidays", New Object() {AgencyID, HolidayDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the delete to finish and rethrows any error from the call.
        ''' </summary>
        Public Sub EndDeleteHolidays(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState to the overload that also takes a state object.
        ''' </summary>
        Public Overloads Sub DeleteHolidaysAsync(ByVal AgencyID As String, ByVal HolidayDate As Date)
            Me.DeleteHolidaysAsync(AgencyID, HolidayDate, Nothing)
        End Sub
        
    End Class
    
End Namespace
