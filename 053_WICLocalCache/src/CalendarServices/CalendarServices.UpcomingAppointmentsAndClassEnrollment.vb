' Client-side SOAP proxy calls for a calendar web service: missed and no-show appointments, a
' participant's appointment schedule, class attendance, upcoming appointments, and reading or
' updating class enrollments. Each operation comes in three calling styles that all reach the same
' server operation: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based Async overload whose result comes back through a private
' completion callback that raises a public Completed event. The Async path relies on a lazily
' filled delegate field and a compiler-made event backing field for each operation, both declared
' in another part of this partial class. Every call selects its operation by a string that must
' match the proxy method's message name. All operations return a String except the update, which
' returns a Boolean.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetMissedAppointmentsByHousehold", RequestElementName:="GetMissedAppointmentsByHousehold", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetMissedAppointmentsByHouseholdResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="GetMissedAppointments1"),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMissedAppointments( _
                    ByVal appointmentDate As String,  _
                    ByVal householdID As String,  _
                    ByVal includeClasses As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetMissedAppointmentsByHouseholdResult")> String
            ' Invoke finds the operation by the message name "GetMissedAppointments1" from the
            ' WebMethod attribute, not by the VB name, so this string must change with that
            ' attribute; the request element actually sent is GetMissedAppointmentsByHousehold,
            ' taken from SoapDocumentMethod. The values are matched to parameters by position, so
            ' the array order must follow the signature.
            Dim results() As Object = Me.Invoke("GetMissedAppointments1", New Object() {appointmentDate, householdID, includeClasses})
            ' Element 0 holds the return value, read from the
            ' GetMissedAppointmentsByHouseholdResult element named on the return type; a SOAP
            ' fault never reaches this cast because Invoke throws first.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMissedAppointments1(ByVal appointmentDate As String, ByVal householdID As String, ByVal includeClasses As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The "1" suffix keeps this pair tied to the same message name as the blocking call;
            ' the returned IAsyncResult is the only handle EndGetMissedAppointments1 accepts.
            Return Me.BeginInvoke("GetMissedAppointments1", New Object() {appointmentDate, householdID, includeClasses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMissedAppointments1(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any transport error or
            ' SOAP fault here, so exceptions from a Begin call surface at this point, not in
            ' BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value is again element 0, as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMissedAppointments1Async(ByVal appointmentDate As String, ByVal householdID As String, ByVal includeClasses As Boolean)
            ' Passing Nothing as userState gives every call made through this overload the same
            ' key; WebClientProtocol needs a unique state object for overlapping async calls, so
            ' start a second one only after the first has completed.
            Me.GetMissedAppointments1Async(appointmentDate, householdID, includeClasses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMissedAppointments1Async(ByVal appointmentDate As String, ByVal householdID As String, ByVal includeClasses As Boolean, ByVal userState As Object)
            ' The completion delegate is built on the first Async call and then reused by later
            ' calls on this instance.
            If (Me.GetMissedAppointments1OperationCompleted Is Nothing) Then
                Me.GetMissedAppointments1OperationCompleted = AddressOf Me.OnGetMissedAppointments1OperationCompleted
            End If
            ' InvokeAsync returns at once; when the exchange ends, the delegate is posted with an
            ' InvokeCompletedEventArgs to the synchronization context captured at this call, and
            ' userState is the key CancelAsync uses to stop this call.
            Me.InvokeAsync("GetMissedAppointments1", New Object() {appointmentDate, householdID, includeClasses}, Me.GetMissedAppointments1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object to fit the SendOrPostCallback delegate; InvokeAsync always
        ''' passes an InvokeCompletedEventArgs, which the cast below relies on.
        ''' </summary>
        Private Sub OnGetMissedAppointments1OperationCompleted(ByVal arg As Object)
            ' GetMissedAppointments1CompletedEvent is the backing field VB creates for the event;
            ' testing it skips building the argument object when no handler is attached, since
            ' RaiseEvent alone would just do nothing.
            If (Not (Me.GetMissedAppointments1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed
                ' async call reaches handlers as a value in the event args rather than as a thrown
                ' exception.
                RaiseEvent GetMissedAppointments1Completed(Me, New GetMissedAppointments1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetParticipantAppointmentSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipantAppointmentSchedule(ByVal householdId As String, ByVal stateWicid As String) As String
            ' With wrapped document/literal style, the parameter names householdId and stateWicid
            ' become the XML child element names, so renaming a parameter changes the request the
            ' server receives.
            Dim results() As Object = Me.Invoke("GetParticipantAppointmentSchedule", New Object() {householdId, stateWicid})
            ' No XmlElement attribute is set on the return, so the result element name defaults to
            ' GetParticipantAppointmentScheduleResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipantAppointmentSchedule(ByVal householdId As String, ByVal stateWicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation string and argument array must match those of the blocking
            ' GetParticipantAppointmentSchedule, because both resolve the same proxy method.
            Return Me.BeginInvoke("GetParticipantAppointmentSchedule", New Object() {householdId, stateWicid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipantAppointmentSchedule(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults from the asynchronous exchange are rethrown here, so callers must wrap this
            ' call, not the Begin call, to handle service errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantAppointmentScheduleAsync(ByVal householdId As String, ByVal stateWicid As String)
            ' Delegates with a Nothing state, so overlapping calls through this overload on one
            ' instance collide on the same key.
            Me.GetParticipantAppointmentScheduleAsync(householdId, stateWicid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantAppointmentScheduleAsync(ByVal householdId As String, ByVal stateWicid As String, ByVal userState As Object)
            ' The delegate field is filled once per proxy instance; later calls reuse it rather
            ' than allocating a new delegate.
            If (Me.GetParticipantAppointmentScheduleOperationCompleted Is Nothing) Then
                Me.GetParticipantAppointmentScheduleOperationCompleted = AddressOf Me.OnGetParticipantAppointmentScheduleOperationCompleted
            End If
            ' The user state travels with the call and comes back in the completed event args,
            ' letting a handler tell which request finished.
            Me.InvokeAsync("GetParticipantAppointmentSchedule", New Object() {householdId, stateWicid}, Me.GetParticipantAppointmentScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipantAppointmentScheduleOperationCompleted(ByVal arg As Object)
            ' The event backing field is Nothing until a handler is added, in which case the
            ' result is dropped with no work done.
            If (Not (Me.GetParticipantAppointmentScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the generic completion data; handlers should check
                ' Error and Cancelled before reading a result.
                RaiseEvent GetParticipantAppointmentScheduleCompleted(Me, New GetParticipantAppointmentScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetNoshowAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNoshowAppointments(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String) As String
            ' Here endDate comes before startDate in both the signature and the array, the reverse
            ' of GetClassAttendance; because values map to parameters by position, the caller must
            ' supply the end date first.
            Dim results() As Object = Me.Invoke("GetNoshowAppointments", New Object() {agencyId, endDate, startDate, clinicIds})
            ' The String result is read from GetNoshowAppointmentsResult, the default name since
            ' the return carries no XmlElement attribute.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNoshowAppointments(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same end-before-start argument order as the blocking call, so both paths
            ' send identical requests.
            Return Me.BeginInvoke("GetNoshowAppointments", New Object() {agencyId, endDate, startDate, clinicIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNoshowAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault or network error raised while the Begin call was running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNoshowAppointmentsAsync(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String)
            ' Leaves userState as Nothing, so only one call through this overload should be
            ' pending at a time on a proxy instance.
            Me.GetNoshowAppointmentsAsync(agencyId, endDate, startDate, clinicIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNoshowAppointmentsAsync(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal userState As Object)
            ' Delegate set up on the first Async call and kept for the instance's lifetime.
            If (Me.GetNoshowAppointmentsOperationCompleted Is Nothing) Then
                Me.GetNoshowAppointmentsOperationCompleted = AddressOf Me.OnGetNoshowAppointmentsOperationCompleted
            End If
            ' Date values are written as xs:dateTime elements; the argument order matches the
            ' endDate-first signature.
            Me.InvokeAsync("GetNoshowAppointments", New Object() {agencyId, endDate, startDate, clinicIds}, Me.GetNoshowAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNoshowAppointmentsOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody subscribed to GetNoshowAppointmentsCompleted.
            If (Not (Me.GetNoshowAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast from arg is safe to rely on because only InvokeAsync calls this method
                ' with this delegate.
                RaiseEvent GetNoshowAppointmentsCompleted(Me, New GetNoshowAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassAttendance", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClassAttendance(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Unlike GetNoshowAppointments, startDate precedes endDate here; the array keeps that
            ' order, which the server binds by element name.
            Dim results() As Object = Me.Invoke("GetClassAttendance", New Object() {agencyId, startDate, endDate})
            ' Element 0 is the String from GetClassAttendanceResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClassAttendance(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in start-then-end order as the blocking call.
            Return Me.BeginInvoke("GetClassAttendance", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClassAttendance(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here if the service returned a fault for the asynchronous request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClassAttendanceAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards with a Nothing state, so overlapping calls through this overload on one
            ' instance are not allowed.
            Me.GetClassAttendanceAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClassAttendanceAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetClassAttendanceOperationCompleted Is Nothing) Then
                ' Creates the callback delegate only once; it points to the private handler below.
                Me.GetClassAttendanceOperationCompleted = AddressOf Me.OnGetClassAttendanceOperationCompleted
            End If
            ' Returns immediately; the result arrives later through GetClassAttendanceCompleted on
            ' the captured context.
            Me.InvokeAsync("GetClassAttendance", New Object() {agencyId, startDate, endDate}, Me.GetClassAttendanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClassAttendanceOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion is ignored, including any error it carries.
            If (Not (Me.GetClassAttendanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on, so failures show up on the event args.
                RaiseEvent GetClassAttendanceCompleted(Me, New GetClassAttendanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetUpcomingAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As String
            ' resourceId and isHighRisk are value types and so are always sent, even when a caller
            ' has no meaningful value for them; the six values go in the order of the signature.
            Dim results() As Object = Me.Invoke("GetUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk})
            ' The result is read from GetUpcomingAppointmentsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six arguments in the same order as the blocking call.
            Return Me.BeginInvoke("GetUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUpcomingAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows faults from the asynchronous request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUpcomingAppointmentsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean)
            ' Nothing as state means this call shares its key with any other pending Nothing-state
            ' call on the instance.
            Me.GetUpcomingAppointmentsAsync(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUpcomingAppointmentsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean, ByVal userState As Object)
            If (Me.GetUpcomingAppointmentsOperationCompleted Is Nothing) Then
                ' The delegate is assigned lazily and reused afterwards.
                Me.GetUpcomingAppointmentsOperationCompleted = AddressOf Me.OnGetUpcomingAppointmentsOperationCompleted
            End If
            ' The userState given here is also the key CancelAsync takes to cancel this pending
            ' call.
            Me.InvokeAsync("GetUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk}, Me.GetUpcomingAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpcomingAppointmentsOperationCompleted(ByVal arg As Object)
            ' No args object is built if the event has no handlers.
            If (Not (Me.GetUpcomingAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results and status in the operation-specific event args type.
                RaiseEvent GetUpcomingAppointmentsCompleted(Me, New GetUpcomingAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/LoadUpcomingAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As String
            ' Takes the same arguments as GetUpcomingAppointments but goes to a separate operation
            ' with its own SOAPAction; only this operation string tells them apart, so the two
            ' must not be swapped.
            Dim results() As Object = Me.Invoke("LoadUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk})
            ' Element 0 is the String from LoadUpcomingAppointmentsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same argument list as the blocking LoadUpcomingAppointments.
            Return Me.BeginInvoke("LoadUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadUpcomingAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows faults for the Begin call made with this IAsyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadUpcomingAppointmentsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean)
            ' Forwards with no user state; avoid overlapping calls through this overload on one
            ' instance.
            Me.LoadUpcomingAppointmentsAsync(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadUpcomingAppointmentsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean, ByVal userState As Object)
            If (Me.LoadUpcomingAppointmentsOperationCompleted Is Nothing) Then
                ' Lazily binds the private completion handler once per instance.
                Me.LoadUpcomingAppointmentsOperationCompleted = AddressOf Me.OnLoadUpcomingAppointmentsOperationCompleted
            End If
            ' Starts the request on a background path and returns without waiting.
            Me.InvokeAsync("LoadUpcomingAppointments", New Object() {agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk}, Me.LoadUpcomingAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadUpcomingAppointmentsOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when LoadUpcomingAppointmentsCompleted has no handlers.
            If (Not (Me.LoadUpcomingAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and user state pass through to the typed args
                ' unchanged.
                RaiseEvent LoadUpcomingAppointmentsCompleted(Me, New LoadUpcomingAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassEnrollments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClassEnrollments(ByVal classScheduleId As Integer) As String
            ' The lone Integer is sent as the classScheduleId element; its name is taken from the
            ' parameter.
            Dim results() As Object = Me.Invoke("GetClassEnrollments", New Object() {classScheduleId})
            ' Element 0 is the String from GetClassEnrollmentsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClassEnrollments(ByVal classScheduleId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the single schedule id, as the blocking call does.
            Return Me.BeginInvoke("GetClassEnrollments", New Object() {classScheduleId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClassEnrollments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows service faults for this asynchronous request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentsAsync(ByVal classScheduleId As Integer)
            ' Delegates with a Nothing user state.
            Me.GetClassEnrollmentsAsync(classScheduleId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentsAsync(ByVal classScheduleId As Integer, ByVal userState As Object)
            If (Me.GetClassEnrollmentsOperationCompleted Is Nothing) Then
                ' Delegate created on the first Async call and reused afterwards.
                Me.GetClassEnrollmentsOperationCompleted = AddressOf Me.OnGetClassEnrollmentsOperationCompleted
            End If
            ' The result is delivered later through GetClassEnrollmentsCompleted, not returned
            ' here.
            Me.InvokeAsync("GetClassEnrollments", New Object() {classScheduleId}, Me.GetClassEnrollmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClassEnrollmentsOperationCompleted(ByVal arg As Object)
            ' Skips event creation when no handler is attached.
            If (Not (Me.GetClassEnrollmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the completion data so handlers can check Error before using the
                ' result.
                RaiseEvent GetClassEnrollmentsCompleted(Me, New GetClassEnrollmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassEnrollment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClassEnrollment(ByVal ClassEnrollmentID As Integer) As String
            ' The element name is exactly ClassEnrollmentID, taken from the parameter; XML names
            ' are case-sensitive, so changing the parameter's casing changes what the server sees.
            Dim results() As Object = Me.Invoke("GetClassEnrollment", New Object() {ClassEnrollmentID})
            ' Element 0 is the String from GetClassEnrollmentResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClassEnrollment(ByVal ClassEnrollmentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One Integer argument, as in the blocking call.
            Return Me.BeginInvoke("GetClassEnrollment", New Object() {ClassEnrollmentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClassEnrollment(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows faults raised during the asynchronous request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentAsync(ByVal ClassEnrollmentID As Integer)
            ' No user state is supplied, so overlapping calls through this overload on one
            ' instance conflict.
            Me.GetClassEnrollmentAsync(ClassEnrollmentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentAsync(ByVal ClassEnrollmentID As Integer, ByVal userState As Object)
            If (Me.GetClassEnrollmentOperationCompleted Is Nothing) Then
                ' The completion delegate is set once and kept for the instance's lifetime.
                Me.GetClassEnrollmentOperationCompleted = AddressOf Me.OnGetClassEnrollmentOperationCompleted
            End If
            ' The user state returns unchanged in the completed event args.
            Me.InvokeAsync("GetClassEnrollment", New Object() {ClassEnrollmentID}, Me.GetClassEnrollmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClassEnrollmentOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler subscribed to GetClassEnrollmentCompleted.
            If (Not (Me.GetClassEnrollmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the generic InvokeCompletedEventArgs.
                RaiseEvent GetClassEnrollmentCompleted(Me, New GetClassEnrollmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/UpdateClassEnrollment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateClassEnrollment(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, ByVal FollowupDate As Date, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean) As Boolean
            ' The six values are sent as elements named exactly as the parameters, including the
            ' casing of Householdid and ClassScheduleID; FollowupDate is a non-nullable Date and
            ' so is always sent.
            Dim results() As Object = Me.Invoke("UpdateClassEnrollment", New Object() {ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced})
            ' The only Boolean-returning operation here; CType unboxes element 0, and a Nothing
            ' value would convert to False in VB, matching an explicit False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateClassEnrollment(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, ByVal FollowupDate As Date, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six values in signature order as the blocking update.
            Return Me.BeginInvoke("UpdateClassEnrollment", New Object() {ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateClassEnrollment(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows faults for the asynchronous update, so a failed update shows up as an
            ' exception here, not as a False result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the Boolean result as in the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateClassEnrollmentAsync(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, ByVal FollowupDate As Date, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean)
            ' Forwards with a Nothing state, so two overlapping updates through this overload on
            ' one instance conflict.
            Me.UpdateClassEnrollmentAsync(ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateClassEnrollmentAsync(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, ByVal FollowupDate As Date, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean, ByVal userState As Object)
            If (Me.UpdateClassEnrollmentOperationCompleted Is Nothing) Then
                ' The update's completion delegate is created lazily, like the others.
                Me.UpdateClassEnrollmentOperationCompleted = AddressOf Me.OnUpdateClassEnrollmentOperationCompleted
            End If
            ' Starts the update without blocking; its Boolean outcome arrives via
            ' UpdateClassEnrollmentCompleted.
            Me.InvokeAsync("UpdateClassEnrollment", New Object() {ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced}, Me.UpdateClassEnrollmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateClassEnrollmentOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the update still runs but its outcome and any error are
            ' ignored.
            If (Not (Me.UpdateClassEnrollmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, so handlers must check them before trusting
                ' the Boolean result.
                RaiseEvent UpdateClassEnrollmentCompleted(Me, New UpdateClassEnrollmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
