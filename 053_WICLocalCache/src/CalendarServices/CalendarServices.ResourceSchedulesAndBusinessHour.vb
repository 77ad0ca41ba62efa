' Client proxy methods that call a remote calendar SOAP service for default durations, clinic
' schedule copies, resource schedules, group class schedules and business hours, extending a
' partial class that derives from SoapHttpClientProtocol. Operations come in up to three call
' styles, and all of them go through the base class by operation name: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through
' InvokeAsync whose callback raises a matching Completed event. Each blocking method here carries
' the SOAP action, the namespaces and the CompressionSoapExtension attribute. The other styles
' reuse that setup because they pass the same method name string. Each operation has a completion
' delegate field that is filled on the first event-based call and reused by every later call on
' the same proxy instance.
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
        Public Overloads Sub SaveDefaultDurationsAsync(ByVal defaultDurationsXml As String, ByVal userState As Object)
            ' The completion delegate is created only on the first event-based call and then kept
            ' in the field, so later calls pass the same SendOrPostCallback instead of building a
            ' new one each time.
            If (Me.SaveDefaultDurationsOperationCompleted Is Nothing) Then
                Me.SaveDefaultDurationsOperationCompleted = AddressOf Me.OnSaveDefaultDurationsOperationCompleted
            End If
            ' The name string must match a web method the proxy knows, so the base class can find
            ' its SOAP action and message layout. The XML text goes as the only wrapped parameter,
            ' and userState comes back unchanged in the completion arguments so the caller can
            ' tell calls apart.
            Me.InvokeAsync("SaveDefaultDurations", New Object() {defaultDurationsXml}, Me.SaveDefaultDurationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether the call succeeded, failed or was cancelled. In
        ''' the event-based pattern it is posted through the synchronization context captured when
        ''' the call started, so a UI caller gets it on its own thread.
        ''' </summary>
        Private Sub OnSaveDefaultDurationsOperationCompleted(ByVal arg As Object)
            ' The event's backing delegate, which VB names by adding Event to the event name, is
            ' Nothing when no handler is attached; the outcome is then dropped without raising
            ' anything.
            If (Not (Me.SaveDefaultDurationsCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs, and the cast
                ' recovers the Results array, the Error, the Cancelled flag and the caller's
                ' UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault or transport error does not throw here. It travels to handlers inside
                ' the event arguments through invokeArgs.Error, so an error in a handler is the
                ' only sign that the save failed.
                RaiseEvent SaveDefaultDurationsCompleted(Me, New SaveDefaultDurationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetDefaultDurations", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetDefaultDurations(ByVal agencyId As String) As String
            ' The attributes above bind this method to its SOAP action and namespace. With Literal
            ' use and Wrapped style the request is one element named after the operation, with
            ' agencyId as its child. Invoke blocks until the reply comes, and a fault or network
            ' failure comes out as an exception, so the next line does not run.
            Dim results() As Object = Me.Invoke("GetDefaultDurations", New Object() {agencyId})
            ' Invoke returns the return value first, followed by any out parameters. This method
            ' has none, so the one-element array holds only the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultDurations(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The IAsyncResult must
            ' later go to EndGetDefaultDurations, and callback, if given, runs when the response
            ' is in.
            Return Me.BeginInvoke("GetDefaultDurations", New Object() {agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultDurations(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any failure from it, so
            ' errors from a Begin call appear here rather than in BeginGetDefaultDurations.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDefaultDurationsAsync(ByVal agencyId As String)
            ' Passing Nothing as userState leaves this overload with no way to run two calls at
            ' once on one proxy, because the base class needs a distinct state object for each
            ' pending event-based call.
            Me.GetDefaultDurationsAsync(agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDefaultDurationsAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetDefaultDurationsOperationCompleted Is Nothing) Then
                Me.GetDefaultDurationsOperationCompleted = AddressOf Me.OnGetDefaultDurationsOperationCompleted
            End If
            ' The Object array must follow the parameter order of the blocking
            ' GetDefaultDurations, because the base class builds the wrapped message by position
            ' from that declaration.
            Me.InvokeAsync("GetDefaultDurations", New Object() {agencyId}, Me.GetDefaultDurationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same completion path as the other operations: it raises an event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetDefaultDurationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDefaultDurationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific argument class is given the Results array, so handlers
                ' can get the string reply from it. Error, Cancelled and UserState pass through as
                ' the base class reported them.
                RaiseEvent GetDefaultDurationsCompleted(Me, New GetDefaultDurationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/CopyClinicSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyClinicSchedule(ByVal agencyId As String, ByVal sourceClinicId As String, ByVal targetClinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Five values go in the order agency, source clinic, target clinic, start date, end
            ' date. The serializer writes the two Date values as XML date-time text, so any
            ' time-of-day part is sent too, not just the calendar date.
            Dim results() As Object = Me.Invoke("CopyClinicSchedule", New Object() {agencyId, sourceClinicId, targetClinicId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCopyClinicSchedule(ByVal agencyId As String, ByVal sourceClinicId As String, ByVal targetClinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array as the blocking call. If the order or count ever
            ' differed between the two, the Begin path would send a different message from the
            ' blocking one.
            Return Me.BeginInvoke("CopyClinicSchedule", New Object() {agencyId, sourceClinicId, targetClinicId, startDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCopyClinicSchedule(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns only after the copy request ends, and reads the string reply from position
            ' zero exactly as the blocking call does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CopyClinicScheduleAsync(ByVal agencyId As String, ByVal sourceClinicId As String, ByVal targetClinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards with no user state, so the Completed handler gets Nothing in UserState and
            ' cannot tell which copy request finished.
            Me.CopyClinicScheduleAsync(agencyId, sourceClinicId, targetClinicId, startDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CopyClinicScheduleAsync(ByVal agencyId As String, ByVal sourceClinicId As String, ByVal targetClinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.CopyClinicScheduleOperationCompleted Is Nothing) Then
                Me.CopyClinicScheduleOperationCompleted = AddressOf Me.OnCopyClinicScheduleOperationCompleted
            End If
            ' The delegate stored just above ties the later CopyClinicScheduleCompleted event to
            ' this request. CancelAsync with the same userState can stop it before it completes.
            Me.InvokeAsync("CopyClinicSchedule", New Object() {agencyId, sourceClinicId, targetClinicId, startDate, endDate}, Me.CopyClinicScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyClinicScheduleOperationCompleted(ByVal arg As Object)
            If (Not (Me.CopyClinicScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once for each copy request that finishes, including failed ones and
                ' cancelled ones. Cancelled is set when the call was stopped.
                RaiseEvent CopyClinicScheduleCompleted(Me, New CopyClinicScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DefineResourceSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DefineResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal startTime As String, ByVal endTime As String, ByVal selectedResourceIds As String) As String
            ' Nine values go in this order. selectedWeeks, selectedDays, startTime, endTime and
            ' selectedResourceIds are plain strings passed on as given, so whatever format they
            ' follow is checked by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("DefineResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, startTime, endTime, selectedResourceIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDefineResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal startTime As String, ByVal endTime As String, ByVal selectedResourceIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the nine arguments in exactly the same order as DefineResourceSchedules,
            ' since both resolve to the same wrapped request layout.
            Return Me.BeginInvoke("DefineResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, startTime, endTime, selectedResourceIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDefineResourceSchedules(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the define request and rethrows its failure. It is called once for each
            ' IAsyncResult from BeginDefineResourceSchedules.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DefineResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal startTime As String, ByVal endTime As String, ByVal selectedResourceIds As String)
            ' Forwards with a Nothing user state, which limits this overload to one pending define
            ' request per proxy.
            Me.DefineResourceSchedulesAsync(agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, startTime, endTime, selectedResourceIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DefineResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal startTime As String, ByVal endTime As String, ByVal selectedResourceIds As String, ByVal userState As Object)
            If (Me.DefineResourceSchedulesOperationCompleted Is Nothing) Then
                Me.DefineResourceSchedulesOperationCompleted = AddressOf Me.OnDefineResourceSchedulesOperationCompleted
            End If
            ' Argument mapping example: clinicid goes as the second element and
            ' selectedResourceIds as the ninth, matching the blocking declaration position for
            ' position.
            Me.InvokeAsync("DefineResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, startTime, endTime, selectedResourceIds}, Me.DefineResourceSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnDefineResourceSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.DefineResourceSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised after the define request ends. It carries the reply string inside Results
                ' together with the error and cancellation status.
                RaiseEvent DefineResourceSchedulesCompleted(Me, New DefineResourceSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveResourceSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveResourceSchedule(ByVal resourceSchedule As String, ByVal originalStartTime As String) As String
            ' Sends the schedule text and originalStartTime as two separate strings. Neither is
            ' parsed or checked here, and the service's string reply comes back from position
            ' zero.
            Dim results() As Object = Me.Invoke("SaveResourceSchedule", New Object() {resourceSchedule, originalStartTime})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveResourceSchedule(ByVal resourceSchedule As String, ByVal originalStartTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array as the blocking call; finish it with EndSaveResourceSchedule
            ' to get the reply or the failure.
            Return Me.BeginInvoke("SaveResourceSchedule", New Object() {resourceSchedule, originalStartTime}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveResourceSchedule(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveResourceScheduleAsync(ByVal resourceSchedule As String, ByVal originalStartTime As String)
            ' Forwards with a Nothing user state, so only one pending save through this overload
            ' is possible per proxy.
            Me.SaveResourceScheduleAsync(resourceSchedule, originalStartTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveResourceScheduleAsync(ByVal resourceSchedule As String, ByVal originalStartTime As String, ByVal userState As Object)
            If (Me.SaveResourceScheduleOperationCompleted Is Nothing) Then
                Me.SaveResourceScheduleOperationCompleted = AddressOf Me.OnSaveResourceScheduleOperationCompleted
            End If
            ' Schedule text comes first and originalStartTime second, matching
            ' SaveResourceSchedule; swapping them would put each value into the other's element.
            Me.InvokeAsync("SaveResourceSchedule", New Object() {resourceSchedule, originalStartTime}, Me.SaveResourceScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveResourceScheduleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveResourceScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the save reply through Results, and a failure only through Error.
                RaiseEvent SaveResourceScheduleCompleted(Me, New SaveResourceScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteResourceSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteResourceSchedule(ByVal resourceSchedule As String) As String
            ' A single-parameter call: the schedule text is sent unchanged, and the service's
            ' string reply is returned from position zero.
            Dim results() As Object = Me.Invoke("DeleteResourceSchedule", New Object() {resourceSchedule})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteResourceSchedule(ByVal resourceSchedule As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; EndDeleteResourceSchedule later returns the
            ' reply or rethrows the failure.
            Return Me.BeginInvoke("DeleteResourceSchedule", New Object() {resourceSchedule}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteResourceSchedule(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteResourceScheduleAsync(ByVal resourceSchedule As String)
            ' Forwards with a Nothing user state, which gives handlers no way to tell one delete
            ' from another.
            Me.DeleteResourceScheduleAsync(resourceSchedule, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteResourceScheduleAsync(ByVal resourceSchedule As String, ByVal userState As Object)
            If (Me.DeleteResourceScheduleOperationCompleted Is Nothing) Then
                Me.DeleteResourceScheduleOperationCompleted = AddressOf Me.OnDeleteResourceScheduleOperationCompleted
            End If
            ' One-element argument array, the same as the blocking delete.
            Me.InvokeAsync("DeleteResourceSchedule", New Object() {resourceSchedule}, Me.DeleteResourceScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteResourceScheduleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteResourceScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteResourceScheduleCompleted(Me, New DeleteResourceScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/ClearResourceSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function ClearResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer) As String
            ' Unlike DefineResourceSchedules, this takes one resource id as an Integer instead of
            ' a string of ids, so the id is written as an XML integer in the seventh position.
            Dim results() As Object = Me.Invoke("ClearResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginClearResourceSchedules(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven arguments in the same order as the blocking clear; the two must match for
            ' the request to be the same.
            Return Me.BeginInvoke("ClearResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndClearResourceSchedules(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Waits for the clear request, rethrows any failure, and otherwise returns the string
            ' reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClearResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer)
            ' Forwards with a Nothing user state, so only one pending clear through this overload
            ' is possible per proxy.
            Me.ClearResourceSchedulesAsync(agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClearResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicid As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal userState As Object)
            If (Me.ClearResourceSchedulesOperationCompleted Is Nothing) Then
                Me.ClearResourceSchedulesOperationCompleted = AddressOf Me.OnClearResourceSchedulesOperationCompleted
            End If
            ' The seventh element is the Integer resource id, boxed into the Object array and
            ' serialized from its runtime type.
            Me.InvokeAsync("ClearResourceSchedules", New Object() {agencyId, clinicid, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId}, Me.ClearResourceSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearResourceSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearResourceSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearResourceSchedulesCompleted(Me, New ClearResourceSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/ClearGroupClassSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function ClearGroupClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal topicCd As Integer) As String
            ' Takes the same first seven arguments as ClearResourceSchedules in the same order,
            ' plus topicCd as an eighth Integer, so the service receives eight wrapped parameters.
            Dim results() As Object = Me.Invoke("ClearGroupClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId, topicCd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginClearGroupClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal topicCd As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Eight-element array identical to the blocking call's, followed by the callback and
            ' state that the base class hands back on completion.
            Return Me.BeginInvoke("ClearGroupClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId, topicCd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndClearGroupClassSchedules(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClearGroupClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal topicCd As Integer)
            ' Forwards with a Nothing user state, leaving UserState empty in the Completed event.
            Me.ClearGroupClassSchedulesAsync(agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId, topicCd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClearGroupClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal selectedResourceId As Integer, ByVal topicCd As Integer, ByVal userState As Object)
            If (Me.ClearGroupClassSchedulesOperationCompleted Is Nothing) Then
                Me.ClearGroupClassSchedulesOperationCompleted = AddressOf Me.OnClearGroupClassSchedulesOperationCompleted
            End If
            ' topicCd is the last element; putting it before selectedResourceId would swap the two
            ' integers on the wire without any error on the client.
            Me.InvokeAsync("ClearGroupClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays, selectedResourceId, topicCd}, Me.ClearGroupClassSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearGroupClassSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearGroupClassSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearGroupClassSchedulesCompleted(Me, New ClearGroupClassSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveBusinessHour", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBusinessHour(ByVal businessHourXml As String, ByVal originalStartTime As String) As String
            ' Like SaveResourceSchedule, sends XML text plus a separate originalStartTime string
            ' and returns the service's string reply from position zero.
            Dim results() As Object = Me.Invoke("SaveBusinessHour", New Object() {businessHourXml, originalStartTime})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBusinessHour(ByVal businessHourXml As String, ByVal originalStartTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking; EndSaveBusinessHour must be called with the
            ' returned IAsyncResult to get the reply.
            Return Me.BeginInvoke("SaveBusinessHour", New Object() {businessHourXml, originalStartTime}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBusinessHour(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBusinessHourAsync(ByVal businessHourXml As String, ByVal originalStartTime As String)
            ' Forwards with a Nothing user state, so at most one pending save through this
            ' overload per proxy.
            Me.SaveBusinessHourAsync(businessHourXml, originalStartTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBusinessHourAsync(ByVal businessHourXml As String, ByVal originalStartTime As String, ByVal userState As Object)
            If (Me.SaveBusinessHourOperationCompleted Is Nothing) Then
                Me.SaveBusinessHourOperationCompleted = AddressOf Me.OnSaveBusinessHourOperationCompleted
            End If
            ' Same two-element order as the blocking SaveBusinessHour: XML text first, then
            ' originalStartTime.
            Me.InvokeAsync("SaveBusinessHour", New Object() {businessHourXml, originalStartTime}, Me.SaveBusinessHourOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBusinessHourOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBusinessHourCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBusinessHourCompleted(Me, New SaveBusinessHourCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteBusinessHour", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteBusinessHour(ByVal businessHourXml As String)
            ' The service method returns nothing, so the array Invoke returns is ignored. The only
            ' sign of failure is the exception Invoke throws.
            Me.Invoke("DeleteBusinessHour", New Object() {businessHourXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteBusinessHour(ByVal businessHourXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' There is no result type here, but the IAsyncResult is still needed so
            ' EndDeleteBusinessHour can wait for the call and report errors.
            Return Me.BeginInvoke("DeleteBusinessHour", New Object() {businessHourXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteBusinessHour(ByVal asyncResult As System.IAsyncResult)
            ' Called for its wait and its rethrow of any failure; there is no reply value to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBusinessHourAsync(ByVal businessHourXml As String)
            ' Forwards with a Nothing user state, so handlers cannot tell apart deletes started
            ' through this overload.
            Me.DeleteBusinessHourAsync(businessHourXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBusinessHourAsync(ByVal businessHourXml As String, ByVal userState As Object)
            If (Me.DeleteBusinessHourOperationCompleted Is Nothing) Then
                Me.DeleteBusinessHourOperationCompleted = AddressOf Me.OnDeleteBusinessHourOperationCompleted
            End If
            ' Same single-element argument array as the blocking DeleteBusinessHour.
            Me.InvokeAsync("DeleteBusinessHour", New Object() {businessHourXml}, Me.DeleteBusinessHourOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBusinessHourOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteBusinessHourCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because there is no Results array to
                ' expose; handlers see only Error, Cancelled and UserState.
                RaiseEvent DeleteBusinessHourCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
