' Client proxy for a calendar SOAP web service, covering operations that mark appointments kept or
' not kept and fetch business days, business hours and holidays for an agency and clinic over a
' date range. Each operation can be called three ways: a blocking call through Invoke, a Begin/End
' pair in the IAsyncResult pattern, and Async overloads that raise a completion event. The Async
' path creates a callback delegate once, stores it in a field, and passes it to InvokeAsync. When
' the call finishes, that callback wraps the framework's InvokeCompletedEventArgs into the event's
' arguments. Every path names the operation by a string and passes arguments in an object array,
' so both must stay in step with the decorated method.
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
        ''' These events are the notification side of the event-based pattern: a caller subscribes,
        ''' starts an Async call, and learns the outcome from the handler rather than from a return
        ''' value.
        ''' </summary>
        Public Event SaveClassEnrollment1Completed As SaveClassEnrollment1CompletedEventHandler

        Public Event RescheduleBlockOfAppointmentsCompleted As RescheduleBlockOfAppointmentsCompletedEventHandler

        Public Event SaveClassTypeCompleted As SaveClassTypeCompletedEventHandler

        Public Event DeleteClassTypeCompleted As DeleteClassTypeCompletedEventHandler

        Public Event MarkQueuedAppointmentsPrintedCompleted As MarkQueuedAppointmentsPrintedCompletedEventHandler

        Public Event GetQueuedAppointmentsCompleted As GetQueuedAppointmentsCompletedEventHandler

        Public Event MarkMissedAppointmentsPrintedCompleted As MarkMissedAppointmentsPrintedCompletedEventHandler

        Public Event CheckClassSchedulesCompleted As CheckClassSchedulesCompletedEventHandler

        Public Event GetInitialCertificationsCompleted As GetInitialCertificationsCompletedEventHandler

        Public Event GetGroupClassRosterListCompleted As GetGroupClassRosterListCompletedEventHandler

        Public Event DecrementResourceColumnCompleted As DecrementResourceColumnCompletedEventHandler

        Public Event MarkEnrollmentKeptCompleted As MarkEnrollmentKeptCompletedEventHandler

        Public Event AppointmentsScheduledForDateCompleted As AppointmentsScheduledForDateCompletedEventHandler

        Public Event AppointmentsScheduledForDateTimeCompleted As AppointmentsScheduledForDateTimeCompletedEventHandler

        Public Event AppointmentsScheduledForResourceCompleted As AppointmentsScheduledForResourceCompletedEventHandler

        Public Event AppointmentsScheduledForResourceDateTimeCompleted As AppointmentsScheduledForResourceDateTimeCompletedEventHandler

        Public Event IsApptScheduledForDurationCompleted As IsApptScheduledForDurationCompletedEventHandler

        Public Event IsAppointmentScheduledByStatewicidCompleted As IsAppointmentScheduledByStatewicidCompletedEventHandler

        Public Event GetResourceColumnCompleted As GetResourceColumnCompletedEventHandler

        Public Event SaveHolidaysCompleted As SaveHolidaysCompletedEventHandler

        Public Event DeleteHolidaysCompleted As DeleteHolidaysCompletedEventHandler

        Public Event GetCalendarClinicDetailCompleted As GetCalendarClinicDetailCompletedEventHandler

        Public Event GetClassEnrollmentReportDataCompleted As GetClassEnrollmentReportDataCompletedEventHandler

        ''' <summary>
        ''' The SOAP action and both namespaces must match the service contract exactly. Wrapped
        ''' literal style sends the parameters as child elements of a single request element named
        ''' after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkApptKept", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub MarkApptKept(ByVal apptId As Decimal, ByVal toggleOffsite As Boolean)
            ' Invoke finds this proxy method's SOAP metadata by the name string, so the string
            ' must equal the method name. The array values are matched to parameters by position,
            ' so their order must follow the signature. The operation returns nothing, so the
            ' result array is ignored, and a SOAP fault surfaces here as an exception.
            Me.Invoke("MarkApptKept", New Object() {apptId, toggleOffsite})
        End Sub

        Public Function BeginMarkApptKept(ByVal apptId As Decimal, ByVal toggleOffsite As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request starts and this returns at once. The caller must later pass the returned
            ' IAsyncResult to EndMarkApptKept to finish the call and observe any failure.
            Return Me.BeginInvoke("MarkApptKept", New Object() {apptId, toggleOffsite}, callback, asyncState)
        End Function

        Public Sub EndMarkApptKept(ByVal asyncResult As System.IAsyncResult)
            ' For a void operation, EndInvoke is needed only to complete the call and rethrow any
            ' fault or transport error. It blocks if the response has not yet arrived.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MarkApptKeptAsync(ByVal apptId As Decimal, ByVal toggleOffsite As Boolean)
            ' With no user state, the completion event cannot tell this call apart from another,
            ' and the call cannot be targeted by CancelAsync.
            Me.MarkApptKeptAsync(apptId, toggleOffsite, Nothing)
        End Sub

        Public Overloads Sub MarkApptKeptAsync(ByVal apptId As Decimal, ByVal toggleOffsite As Boolean, ByVal userState As Object)
            ' The delegate is created on the first Async call and then reused, so repeated calls
            ' do not allocate a new callback each time.
            If (Me.MarkApptKeptOperationCompleted Is Nothing) Then
                Me.MarkApptKeptOperationCompleted = AddressOf Me.OnMarkApptKeptOperationCompleted
            End If
            ' InvokeAsync returns immediately. The callback is posted through the synchronization
            ' context captured at this point, so a call made from a UI thread completes on that
            ' thread. userState keys the pending call and should be distinct for overlapping
            ' calls.
            Me.InvokeAsync("MarkApptKept", New Object() {apptId, toggleOffsite}, Me.MarkApptKeptOperationCompleted, userState)
        End Sub

        Private Sub OnMarkApptKeptOperationCompleted(ByVal arg As Object)
            ' MarkApptKeptCompletedEvent is the backing delegate Visual Basic generates for the
            ' event. Testing it skips building event arguments when no handler is attached.
            If (Not (Me.MarkApptKeptCompletedEvent) Is Nothing) Then
                ' The framework always hands this callback an InvokeCompletedEventArgs, so the
                ' cast holds for every call started by InvokeAsync above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns no data, so the plain AsyncCompletedEventArgs carries only
                ' the error, the cancellation flag and the caller's state. Handlers must check
                ' Error before assuming the appointment was marked.
                RaiseEvent MarkApptKeptCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action string is split across two lines with &amp;. It is a single constant, so any
        ''' edit must keep the joined value identical to the service's action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkAppointmentKeptForMemberDur" & _
            "ingCheckIssuance", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub MarkAppointmentKeptForMemberDuringCheckIssuance(ByVal StateWicID As String)
            ' The member is identified only by the StateWicID string. The string is sent as given,
            ' and the call returns nothing, so a failure shows only as an exception.
            Me.Invoke("MarkAppointmentKeptForMemberDuringCheckIssuance", New Object() {StateWicID})
        End Sub

        Public Function BeginMarkAppointmentKeptForMemberDuringCheckIssuance(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument array as the blocking call. The two must stay identical, or
            ' the asynchronous path would call a different operation.
            Return Me.BeginInvoke("MarkAppointmentKeptForMemberDuringCheckIssuance", New Object() {StateWicID}, callback, asyncState)
        End Function

        Public Sub EndMarkAppointmentKeptForMemberDuringCheckIssuance(ByVal asyncResult As System.IAsyncResult)
            ' Must be called with the IAsyncResult from
            ' BeginMarkAppointmentKeptForMemberDuringCheckIssuance, and rethrows any fault from
            ' the service.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MarkAppointmentKeptForMemberDuringCheckIssuanceAsync(ByVal StateWicID As String)
            Me.MarkAppointmentKeptForMemberDuringCheckIssuanceAsync(StateWicID, Nothing)
        End Sub

        Public Overloads Sub MarkAppointmentKeptForMemberDuringCheckIssuanceAsync(ByVal StateWicID As String, ByVal userState As Object)
            If (Me.MarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted Is Nothing) Then
                ' Same lazy, reusable callback as the other operations, held in this operation's
                ' own field so completions are not routed to another operation's handler.
                Me.MarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted = AddressOf Me.OnMarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted
            End If
            Me.InvokeAsync("MarkAppointmentKeptForMemberDuringCheckIssuance", New Object() {StateWicID}, Me.MarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted, userState)
        End Sub

        Private Sub OnMarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted(ByVal arg As Object)
            ' The completion handler runs only when some handler is subscribed, which avoids
            ' creating arguments nobody reads.
            If (Not (Me.MarkAppointmentKeptForMemberDuringCheckIssuanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards error, cancellation and user state unchanged. The void result means no
                ' Results are passed on.
                RaiseEvent MarkAppointmentKeptForMemberDuringCheckIssuanceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkApptAsUnKept", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub MarkApptAsUnKept(ByVal apptId As Decimal)
            ' Takes only the appointment id, unlike MarkApptKept, which also sends a toggleOffsite
            ' flag. The array must still match this single-parameter signature.
            Me.Invoke("MarkApptAsUnKept", New Object() {apptId})
        End Sub

        Public Function BeginMarkApptAsUnKept(ByVal apptId As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns the IAsyncResult that EndMarkApptAsUnKept needs to complete the call.
            Return Me.BeginInvoke("MarkApptAsUnKept", New Object() {apptId}, callback, asyncState)
        End Function

        Public Sub EndMarkApptAsUnKept(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub MarkApptAsUnKeptAsync(ByVal apptId As Decimal)
            Me.MarkApptAsUnKeptAsync(apptId, Nothing)
        End Sub

        Public Overloads Sub MarkApptAsUnKeptAsync(ByVal apptId As Decimal, ByVal userState As Object)
            If (Me.MarkApptAsUnKeptOperationCompleted Is Nothing) Then
                ' The cached callback routes completion to OnMarkApptAsUnKeptOperationCompleted
                ' for every Async call of this operation.
                Me.MarkApptAsUnKeptOperationCompleted = AddressOf Me.OnMarkApptAsUnKeptOperationCompleted
            End If
            Me.InvokeAsync("MarkApptAsUnKept", New Object() {apptId}, Me.MarkApptAsUnKeptOperationCompleted, userState)
        End Sub

        Private Sub OnMarkApptAsUnKeptOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkApptAsUnKeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other void operations, only status and user state reach handlers.
                RaiseEvent MarkApptAsUnKeptCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetBusinessDays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Invoke returns an object array whose first element is the operation's return value.
            ' Here that is the response's string payload.
            Dim results() As Object = Me.Invoke("GetBusinessDays", New Object() {agencyId, clinicId, startDate, endDate})
            ' CType converts the first element to String. If the response carried no value, this
            ' yields Nothing rather than an empty string, so callers should handle Nothing.
            Return CType(results(0), String)
        End Function

        Public Function BeginGetBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four arguments keep the same order as the blocking call: agency, clinic, start
            ' date, end date.
            Return Me.BeginInvoke("GetBusinessDays", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function

        Public Function EndGetBusinessDays(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke yields the same result array as Invoke, so the value is read from index 0
            ' the same way. A fault is rethrown here instead.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetBusinessDaysAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub

        Public Overloads Sub GetBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetBusinessDaysOperationCompleted Is Nothing) Then
                Me.GetBusinessDaysOperationCompleted = AddressOf Me.OnGetBusinessDaysOperationCompleted
            End If
            ' The range arguments travel with the request, and the string result arrives later
            ' through GetBusinessDaysCompleted.
            Me.InvokeAsync("GetBusinessDays", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetBusinessDaysOperationCompleted, userState)
        End Sub

        Private Sub OnGetBusinessDaysOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBusinessDaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, the result array is handed to
                ' GetBusinessDaysCompletedEventArgs so handlers can read the returned string.
                ' Handlers should read it only when Error is Nothing and the call was not
                ' cancelled.
                RaiseEvent GetBusinessDaysCompleted(Me, New GetBusinessDaysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetBusinessHours", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Same request shape as GetBusinessDays, but a different operation name. The name
            ' string alone decides which service operation runs.
            Dim results() As Object = Me.Invoke("GetBusinessHours", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessHours", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function

        Public Function EndGetBusinessHours(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string result comes from index 0 of the array, as with the blocking call.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetBusinessHoursAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetBusinessHoursAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub

        Public Overloads Sub GetBusinessHoursAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetBusinessHoursOperationCompleted Is Nothing) Then
                Me.GetBusinessHoursOperationCompleted = AddressOf Me.OnGetBusinessHoursOperationCompleted
            End If
            ' Uses this operation's own cached callback, so a GetBusinessHours result is never
            ' raised through another operation's event.
            Me.InvokeAsync("GetBusinessHours", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetBusinessHoursOperationCompleted, userState)
        End Sub

        Private Sub OnGetBusinessHoursOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBusinessHoursCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw result array wrapped in
                ' GetBusinessHoursCompletedEventArgs, along with error, cancellation and user
                ' state.
                RaiseEvent GetBusinessHoursCompleted(Me, New GetBusinessHoursCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetHolidays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetHolidays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Holidays are requested with the same agency, clinic and date-range arguments as
            ' business days and hours. The result again arrives as a single string in index 0.
            Dim results() As Object = Me.Invoke("GetHolidays", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetHolidays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the holidays request without blocking. The returned IAsyncResult must be
            ' kept, because it is what completes the call and retrieves the string.
            Return Me.BeginInvoke("GetHolidays", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function

    End Class

End Namespace
