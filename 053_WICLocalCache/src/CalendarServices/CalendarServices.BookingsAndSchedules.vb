' Client-side SOAP proxy calls to a calendar web service for booking checks, appointment updates,
' schedule and report queries, group-class enrollment and default-duration settings. Most
' operations come in three forms: a blocking call through Invoke, a Begin/End pair around
' BeginInvoke/EndInvoke, and an event-based form through InvokeAsync. The event-based form routes
' completion through a per-operation callback field that is created on first use, and then raises
' a matching Completed event. Every form packs its arguments into an object array in declared
' parameter order. The string passed as the operation name must match the name of the method that
' carries the SoapDocumentMethodAttribute, because the base protocol finds the SOAP action and
' message layout through that method.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/IsDatesFullyBooked", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function IsDatesFullyBooked(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startdate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' The argument array must keep the same order as this method's parameters, because the
            ' base class serializes them by position into the wrapped request element. Reordering
            ' the array without reordering the signature would send values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("IsDatesFullyBooked", New Object() {agencyId, serviceSiteId, startdate, endDate})
            ' Invoke returns one element per return value and ByRef parameter. There are no ByRef
            ' parameters here, so element 0 is the deserialized DataSet, and the cast only changes
            ' the static type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginIsDatesFullyBooked(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startdate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndIsDatesFullyBooked to collect the result.
            Return Me.BeginInvoke("IsDatesFullyBooked", New Object() {agencyId, serviceSiteId, startdate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsDatesFullyBooked(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the call is still running, and it rethrows any fault or transport
            ' error from the request. Callers therefore see failures here, not in the Begin
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsDatesFullyBookedAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startdate As Date, ByVal endDate As Date)
            ' Forwards with no user state, so completions from overlapping calls started this way
            ' cannot be told apart by UserState in the event arguments.
            Me.IsDatesFullyBookedAsync(agencyId, serviceSiteId, startdate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsDatesFullyBookedAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startdate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then reused for every
            ' later call on this instance, rather than being allocated per request.
            If (Me.IsDatesFullyBookedOperationCompleted Is Nothing) Then
                Me.IsDatesFullyBookedOperationCompleted = AddressOf Me.OnIsDatesFullyBookedOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the base class calls the
            ' stored delegate with an InvokeCompletedEventArgs holding the results, any error, the
            ' cancelled flag and userState.
            Me.InvokeAsync("IsDatesFullyBooked", New Object() {agencyId, serviceSiteId, startdate, endDate}, Me.IsDatesFullyBookedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, and turns the base class's generic completion data into
        ''' the typed event for this operation.
        ''' </summary>
        Private Sub OnIsDatesFullyBookedOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, the result is dropped, and so is any error. A failed
            ' call started through the Async method is then silent.
            If (Not (Me.IsDatesFullyBookedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array, not the DataSet. The typed event arguments pick out
                ' the first element, so a handler must check Error and Cancelled before reading
                ' the result.
                RaiseEvent IsDatesFullyBookedCompleted(Me, New IsDatesFullyBookedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/UpdateAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function UpdateAppointments(ByVal appointmentDate As Date, ByVal householdID As String, ByVal IsFollowUpComplete As Boolean, ByVal FollowUpDate As Date, ByVal FollowUpComments As String, ByVal WasMissedNoticeProduced As Boolean) As Boolean
            ' The array order follows the signature: appointment date, household, follow-up flag,
            ' follow-up date, comments and the notice flag. Two parameters share the Date type and
            ' two share the Boolean type, so a swap would still compile but would send wrong data.
            Dim results() As Object = Me.Invoke("UpdateAppointments", New Object() {appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced})
            ' The service's Boolean return arrives as element 0. With Option Strict Off this CType
            ' is a direct unboxing conversion of the deserialized value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateAppointments(ByVal appointmentDate As Date, ByVal householdID As String, ByVal IsFollowUpComplete As Boolean, ByVal FollowUpDate As Date, ByVal FollowUpComments As String, ByVal WasMissedNoticeProduced As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the same six values in the same order. Keep it in step with the
            ' synchronous signature if either changes.
            Return Me.BeginInvoke("UpdateAppointments", New Object() {appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateAppointments(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateAppointmentsAsync(ByVal appointmentDate As Date, ByVal householdID As String, ByVal IsFollowUpComplete As Boolean, ByVal FollowUpDate As Date, ByVal FollowUpComments As String, ByVal WasMissedNoticeProduced As Boolean)
            ' Convenience overload that passes Nothing as userState to the full async overload.
            Me.UpdateAppointmentsAsync(appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateAppointmentsAsync(ByVal appointmentDate As Date, ByVal householdID As String, ByVal IsFollowUpComplete As Boolean, ByVal FollowUpDate As Date, ByVal FollowUpComments As String, ByVal WasMissedNoticeProduced As Boolean, ByVal userState As Object)
            ' Same lazy one-time creation of the completion delegate as the other operations. The
            ' field is per instance, so each proxy object keeps its own.
            If (Me.UpdateAppointmentsOperationCompleted Is Nothing) Then
                Me.UpdateAppointmentsOperationCompleted = AddressOf Me.OnUpdateAppointmentsOperationCompleted
            End If
            ' Completion reaches OnUpdateAppointmentsOperationCompleted through the delegate
            ' stored above, not through a callback passed by the caller.
            Me.InvokeAsync("UpdateAppointments", New Object() {appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced}, Me.UpdateAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAppointmentsOperationCompleted(ByVal arg As Object)
            ' The handler only runs when something is subscribed. Subscribe before starting the
            ' call, or the outcome is lost.
            If (Not (Me.UpdateAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAppointmentsCompleted(Me, New UpdateAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As Date, ByVal householdId As String, ByVal resourceId As Integer) As String
            ' resourceId is an Integer while the other identifiers are strings. The array carries
            ' each value with its declared type, and the serializer writes it from that type.
            Dim results() As Object = Me.Invoke("GetSchedules", New Object() {agencyId, clinicId, scheduleDate, householdId, resourceId})
            ' The schedule comes back as one string. Any structure inside it is left for the
            ' caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As Date, ByVal householdId As String, ByVal resourceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke uses the same operation name and argument order as the synchronous call,
            ' so both reach the same server method.
            Return Me.BeginInvoke("GetSchedules", New Object() {agencyId, clinicId, scheduleDate, householdId, resourceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSchedules(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As Date, ByVal householdId As String, ByVal resourceId As Integer)
            ' Passes Nothing as userState. Use the longer overload to correlate or cancel
            ' individual requests.
            Me.GetSchedulesAsync(agencyId, clinicId, scheduleDate, householdId, resourceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As Date, ByVal householdId As String, ByVal resourceId As Integer, ByVal userState As Object)
            If (Me.GetSchedulesOperationCompleted Is Nothing) Then
                Me.GetSchedulesOperationCompleted = AddressOf Me.OnGetSchedulesOperationCompleted
            End If
            ' A non-null userState also identifies the pending call to the base class's
            ' CancelAsync. A cancelled call still completes through the handler, with Cancelled
            ' set.
            Me.InvokeAsync("GetSchedules", New Object() {agencyId, clinicId, scheduleDate, householdId, resourceId}, Me.GetSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array is handed to GetSchedulesCompletedEventArgs, which exposes
                ' element 0 as the returned string.
                RaiseEvent GetSchedulesCompleted(Me, New GetSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetSchedulesAll", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSchedulesAll(ByVal householdId As String) As String
            ' A single household identifier is the only argument, and it becomes the only child of
            ' the wrapped request element.
            Dim results() As Object = Me.Invoke("GetSchedulesAll", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSchedulesAll(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetSchedulesAll. Pair it with EndGetSchedulesAll on the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetSchedulesAll", New Object() {householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSchedulesAll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSchedulesAllAsync(ByVal householdId As String)
            ' Forwards with no userState.
            Me.GetSchedulesAllAsync(householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSchedulesAllAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetSchedulesAllOperationCompleted Is Nothing) Then
                Me.GetSchedulesAllOperationCompleted = AddressOf Me.OnGetSchedulesAllOperationCompleted
            End If
            Me.InvokeAsync("GetSchedulesAll", New Object() {householdId}, Me.GetSchedulesAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSchedulesAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSchedulesAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other operations, an error or cancellation reaches the handler only
                ' through the event arguments, never as a thrown exception.
                RaiseEvent GetSchedulesAllCompleted(Me, New GetSchedulesAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetKeptVsMissedAppointmentList", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetKeptVsMissedAppointmentList(ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal agencyId As String) As String
            ' The parameters are declared end date first, then start date, and the array keeps
            ' that order. Callers must pass the later date as the first argument, for example
            ' endDate 31 March and startDate 1 March, or the service receives the range reversed.
            Dim results() As Object = Me.Invoke("GetKeptVsMissedAppointmentList", New Object() {endDate, startDate, clinicIds, agencyId})
            ' clinicIds is sent as one string. However several clinics are joined into it is up to
            ' the caller and the service, not this proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetKeptVsMissedAppointmentList(ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same end-before-start argument order as the synchronous call.
            Return Me.BeginInvoke("GetKeptVsMissedAppointmentList", New Object() {endDate, startDate, clinicIds, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetKeptVsMissedAppointmentList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetKeptVsMissedAppointmentListAsync(ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal agencyId As String)
            ' Forwards with no userState, keeping the endDate-then-startDate order.
            Me.GetKeptVsMissedAppointmentListAsync(endDate, startDate, clinicIds, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetKeptVsMissedAppointmentListAsync(ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetKeptVsMissedAppointmentListOperationCompleted Is Nothing) Then
                Me.GetKeptVsMissedAppointmentListOperationCompleted = AddressOf Me.OnGetKeptVsMissedAppointmentListOperationCompleted
            End If
            ' The argument order here must also stay endDate, startDate, clinicIds, agencyId, to
            ' match the method signature.
            Me.InvokeAsync("GetKeptVsMissedAppointmentList", New Object() {endDate, startDate, clinicIds, agencyId}, Me.GetKeptVsMissedAppointmentListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetKeptVsMissedAppointmentListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetKeptVsMissedAppointmentListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetKeptVsMissedAppointmentListCompleted(Me, New GetKeptVsMissedAppointmentListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetPrescreeningComments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetPrescreeningComments(ByVal stateWicId As String) As String
            ' A single state identifier is sent, and the comments come back as one string in
            ' element 0.
            Dim results() As Object = Me.Invoke("GetPrescreeningComments", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrescreeningComments(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetPrescreeningComments. The matching End call returns the same string
            ' the synchronous call would.
            Return Me.BeginInvoke("GetPrescreeningComments", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrescreeningComments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPrescreeningCommentsAsync(ByVal stateWicId As String)
            ' Forwards with no userState.
            Me.GetPrescreeningCommentsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPrescreeningCommentsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetPrescreeningCommentsOperationCompleted Is Nothing) Then
                Me.GetPrescreeningCommentsOperationCompleted = AddressOf Me.OnGetPrescreeningCommentsOperationCompleted
            End If
            Me.InvokeAsync("GetPrescreeningComments", New Object() {stateWicId}, Me.GetPrescreeningCommentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPrescreeningCommentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrescreeningCommentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrescreeningCommentsCompleted(Me, New GetPrescreeningCommentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveClassEnrollment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveClassEnrollment(ByVal classScheduleId As Integer, ByVal stateWicId As String, ByVal householdId As String, ByVal isQueued As Boolean, ByVal typeId As Integer)
            ' The service returns nothing, so the result array from Invoke is ignored. A SOAP
            ' fault still surfaces here as a thrown exception.
            Me.Invoke("SaveClassEnrollment", New Object() {classScheduleId, stateWicId, householdId, isQueued, typeId})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveClassEnrollment(ByVal classScheduleId As Integer, ByVal stateWicId As String, ByVal householdId As String, ByVal isQueued As Boolean, ByVal typeId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveClassEnrollment", New Object() {classScheduleId, stateWicId, householdId, isQueued, typeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveClassEnrollment(ByVal asyncResult As System.IAsyncResult)
            ' No return value to extract. EndInvoke still has to be called to observe failures and
            ' to complete the Begin/End pair.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClassEnrollmentAsync(ByVal classScheduleId As Integer, ByVal stateWicId As String, ByVal householdId As String, ByVal isQueued As Boolean, ByVal typeId As Integer)
            ' Forwards with no userState.
            Me.SaveClassEnrollmentAsync(classScheduleId, stateWicId, householdId, isQueued, typeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClassEnrollmentAsync(ByVal classScheduleId As Integer, ByVal stateWicId As String, ByVal householdId As String, ByVal isQueued As Boolean, ByVal typeId As Integer, ByVal userState As Object)
            If (Me.SaveClassEnrollmentOperationCompleted Is Nothing) Then
                Me.SaveClassEnrollmentOperationCompleted = AddressOf Me.OnSaveClassEnrollmentOperationCompleted
            End If
            Me.InvokeAsync("SaveClassEnrollment", New Object() {classScheduleId, stateWicId, householdId, isQueued, typeId}, Me.SaveClassEnrollmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveClassEnrollmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClassEnrollmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because the operation has no result.
                ' Handlers get only the error, the cancelled flag and the user state.
                RaiseEvent SaveClassEnrollmentCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/RescheduleGroupClass", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RescheduleGroupClass(ByVal origClassScheduleId As Integer, ByVal newClassScheduleId As Integer, ByVal stateWicId As String, ByVal enrollmentId As Integer, ByVal householdId As String, ByVal isQueued As Boolean)
            ' Both the original and the new class schedule ids are Integers, as is enrollmentId.
            ' The array order must match the signature, or a swap would silently move the
            ' enrollment the wrong way.
            Me.Invoke("RescheduleGroupClass", New Object() {origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued})
        End Sub
        
        '''<remarks/>
        Public Function BeginRescheduleGroupClass(ByVal origClassScheduleId As Integer, ByVal newClassScheduleId As Integer, ByVal stateWicId As String, ByVal enrollmentId As Integer, ByVal householdId As String, ByVal isQueued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of RescheduleGroupClass, with the same six arguments in the same order.
            Return Me.BeginInvoke("RescheduleGroupClass", New Object() {origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndRescheduleGroupClass(ByVal asyncResult As System.IAsyncResult)
            ' Called only to finish the call and rethrow any failure, since the operation returns
            ' nothing.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RescheduleGroupClassAsync(ByVal origClassScheduleId As Integer, ByVal newClassScheduleId As Integer, ByVal stateWicId As String, ByVal enrollmentId As Integer, ByVal householdId As String, ByVal isQueued As Boolean)
            ' Forwards with no userState.
            Me.RescheduleGroupClassAsync(origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RescheduleGroupClassAsync(ByVal origClassScheduleId As Integer, ByVal newClassScheduleId As Integer, ByVal stateWicId As String, ByVal enrollmentId As Integer, ByVal householdId As String, ByVal isQueued As Boolean, ByVal userState As Object)
            If (Me.RescheduleGroupClassOperationCompleted Is Nothing) Then
                Me.RescheduleGroupClassOperationCompleted = AddressOf Me.OnRescheduleGroupClassOperationCompleted
            End If
            Me.InvokeAsync("RescheduleGroupClass", New Object() {origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued}, Me.RescheduleGroupClassOperationCompleted, userState)
        End Sub
        
        Private Sub OnRescheduleGroupClassOperationCompleted(ByVal arg As Object)
            If (Not (Me.RescheduleGroupClassCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with SaveClassEnrollment, there is no result, so only error, cancellation and
                ' user state are reported.
                RaiseEvent RescheduleGroupClassCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/HasAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasAppointments(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer) As Boolean
            ' Two Integer identifiers are sent. The Boolean answer comes back as element 0 of the
            ' result array.
            Dim results() As Object = Me.Invoke("HasAppointments", New Object() {appointmentId, appointmentResourceId})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasAppointments(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of HasAppointments.
            Return Me.BeginInvoke("HasAppointments", New Object() {appointmentId, appointmentResourceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasAppointments(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Unboxes the Boolean answer after EndInvoke. Any fault from the call is thrown at
            ' this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasAppointmentsAsync(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer)
            ' Forwards with no userState.
            Me.HasAppointmentsAsync(appointmentId, appointmentResourceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasAppointmentsAsync(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer, ByVal userState As Object)
            If (Me.HasAppointmentsOperationCompleted Is Nothing) Then
                Me.HasAppointmentsOperationCompleted = AddressOf Me.OnHasAppointmentsOperationCompleted
            End If
            Me.InvokeAsync("HasAppointments", New Object() {appointmentId, appointmentResourceId}, Me.HasAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasAppointmentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' HasAppointmentsCompletedEventArgs receives the whole result array and exposes
                ' its first element as the Boolean.
                RaiseEvent HasAppointmentsCompleted(Me, New HasAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveDefaultDurations", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveDefaultDurations(ByVal defaultDurationsXml As String) As String
            ' The durations travel as one XML string inside the SOAP body, so the serializer
            ' escapes the markup as text rather than embedding it as elements. The service's reply
            ' is also returned as a string.
            Dim results() As Object = Me.Invoke("SaveDefaultDurations", New Object() {defaultDurationsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDefaultDurations(ByVal defaultDurationsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of SaveDefaultDurations. Pair it with EndSaveDefaultDurations.
            Return Me.BeginInvoke("SaveDefaultDurations", New Object() {defaultDurationsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDefaultDurations(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's string reply once the call has finished, or rethrows its
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDefaultDurationsAsync(ByVal defaultDurationsXml As String)
            ' Forwards to the overload that takes a userState, passing Nothing.
            Me.SaveDefaultDurationsAsync(defaultDurationsXml, Nothing)
        End Sub
        
    End Class
    
End Namespace
