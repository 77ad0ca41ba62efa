' Client proxy for a SOAP calendar service covering group class schedules, business day
' replication, clinic and group class calendar lists, and saving, reading, deleting and
' rescheduling appointments and enrollments. Each remote operation comes in three forms, and each
' form calls the base SoapHttpClientProtocol. The blocking form goes through Invoke, the Begin/End
' pair through BeginInvoke and EndInvoke, and the event-based Async overloads through InvokeAsync,
' whose completion runs a private handler that raises a Completed event. Two kinds of
' per-operation state are shared across calls: a completion delegate built on the first Async call
' and reused afterwards, and the handler list behind each Completed event. Every operation except
' DeleteAppointment returns one string, read from the first slot of the reply array.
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
        ''' Every web method here carries CompressionSoapExtensionAttribute together with a
        ''' document/literal, wrapped binding. The arguments go out as child elements of one wrapper
        ''' element named after the operation in the CalendarServices namespace, and the reply is
        ''' read from a matching response wrapper. The action URI, the operation name and both
        ''' namespaces must therefore match the service contract exactly.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DefineGroupClassSchedule", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DefineGroupClassSchedule(ByVal agencyId As String, ByVal clinicId As String, ByVal appointmentResourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal duration As String, ByVal topicCd As String, ByVal seats As Integer, ByVal languageCd As String, ByVal selectedWeeks As String, ByVal selectedDays As String) As String
            ' Invoke sends the request and blocks until the reply arrives, and a SOAP fault
            ' surfaces here as an exception. The array is matched to the parameters by position,
            ' so its order must follow the signature: agency, clinic, resource, the two dates,
            ' start time, duration, topic, seat count, language, then the week and day selections.
            Dim results() As Object = Me.Invoke("DefineGroupClassSchedule", New Object() {agencyId, clinicId, appointmentResourceId, startDate, endDate, startTime, duration, topicCd, seats, languageCd, selectedWeeks, selectedDays})
            ' The reply array holds the return value first, followed by any out parameters, and
            ' this operation has none. A nil result gives Nothing here, because CType of Nothing
            ' to String does not throw.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once without blocking. The callback runs when the
        ''' reply arrives, and asyncState comes back through the returned IAsyncResult so the caller
        ''' can pair each reply with its request.
        ''' </summary>
        Public Function BeginDefineGroupClassSchedule(ByVal agencyId As String, ByVal clinicId As String, ByVal appointmentResourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal duration As String, ByVal topicCd As String, ByVal seats As Integer, ByVal languageCd As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DefineGroupClassSchedule", New Object() {agencyId, clinicId, appointmentResourceId, startDate, endDate, startTime, duration, topicCd, seats, languageCd, selectedWeeks, selectedDays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. It waits if the request is
        ''' still running and rethrows any error, so a fault in the Begin/End form shows up here,
        ''' not in the Begin call.
        ''' </summary>
        Public Function EndDefineGroupClassSchedule(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so calls made through this overload cannot be told apart in
        ''' the Completed event or singled out for CancelAsync.
        ''' </summary>
        Public Overloads Sub DefineGroupClassScheduleAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal appointmentResourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal duration As String, ByVal topicCd As String, ByVal seats As Integer, ByVal languageCd As String, ByVal selectedWeeks As String, ByVal selectedDays As String)
            Me.DefineGroupClassScheduleAsync(agencyId, clinicId, appointmentResourceId, startDate, endDate, startTime, duration, topicCd, seats, languageCd, selectedWeeks, selectedDays, Nothing)
        End Sub
        
        Public Overloads Sub DefineGroupClassScheduleAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal appointmentResourceId As Integer, ByVal startDate As Date, ByVal endDate As Date, ByVal startTime As String, ByVal duration As String, ByVal topicCd As String, ByVal seats As Integer, ByVal languageCd As String, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal userState As Object)
            ' The delegate is created on the first Async call and reused for every later call,
            ' which makes the private handler below the only route back from InvokeAsync for this
            ' operation.
            If (Me.DefineGroupClassScheduleOperationCompleted Is Nothing) Then
                Me.DefineGroupClassScheduleOperationCompleted = AddressOf Me.OnDefineGroupClassScheduleOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the delegate on the synchronization
            ' context captured here, so in a UI application the handlers run on the thread that
            ' started the call. A non-Nothing userState must be unique among the calls still
            ' pending on this proxy.
            Me.InvokeAsync("DefineGroupClassSchedule", New Object() {agencyId, clinicId, appointmentResourceId, startDate, endDate, startTime, duration, topicCd, seats, languageCd, selectedWeeks, selectedDays}, Me.DefineGroupClassScheduleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class. Its Results array, Error
        ''' and Cancelled flag are copied into this operation's own event-args type, which is where
        ''' subscribers read the returned string.
        ''' </summary>
        Private Sub OnDefineGroupClassScheduleOperationCompleted(ByVal arg As Object)
            ' The test on the event's hidden backing field skips building the arguments when there
            ' is no subscriber. In that case the reply and any error are dropped silently, so
            ' callers must attach a handler before using the Async overloads if they need to know
            ' about failures.
            If (Not (Me.DefineGroupClassScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds any exception from the call, and Cancelled is set after CancelAsync
                ' with this call's userState. A handler should therefore check both before reading
                ' the result.
                RaiseEvent DefineGroupClassScheduleCompleted(Me, New DefineGroupClassScheduleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same three-form pattern with seven arguments. The three Date values travel
        ''' as xs:dateTime, so any time-of-day part of these values is sent as well.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/ReplicateBusinessDay", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplicateBusinessDay(ByVal agencyId As String, ByVal clinicId As String, ByVal sourceDate As Date, ByVal targetStartDate As Date, ByVal targetEndDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String) As String
            ' The values must stay in signature order. selectedWeeks and selectedDays are plain
            ' strings sent unchanged, and nothing in this proxy checks their format.
            Dim results() As Object = Me.Invoke("ReplicateBusinessDay", New Object() {agencyId, clinicId, sourceDate, targetStartDate, targetEndDate, selectedWeeks, selectedDays})
            ' As with the other operations, slot 0 holds the returned string, and a nil reply
            ' comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle for collecting this reply. If it is
        ''' lost, EndReplicateBusinessDay can never be called, and neither the result nor a fault is
        ''' ever seen.
        ''' </summary>
        Public Function BeginReplicateBusinessDay(ByVal agencyId As String, ByVal clinicId As String, ByVal sourceDate As Date, ByVal targetStartDate As Date, ByVal targetEndDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReplicateBusinessDay", New Object() {agencyId, clinicId, sourceDate, targetStartDate, targetEndDate, selectedWeeks, selectedDays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any exception the request raised, so wrap this call rather than the Begin call
        ''' when handling faults.
        ''' </summary>
        Public Function EndReplicateBusinessDay(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReplicateBusinessDayAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal sourceDate As Date, ByVal targetStartDate As Date, ByVal targetEndDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String)
            Me.ReplicateBusinessDayAsync(agencyId, clinicId, sourceDate, targetStartDate, targetEndDate, selectedWeeks, selectedDays, Nothing)
        End Sub
        
        Public Overloads Sub ReplicateBusinessDayAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal sourceDate As Date, ByVal targetStartDate As Date, ByVal targetEndDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal userState As Object)
            ' Built lazily in the same way as the other operations, so the first Async call pays
            ' for creating the delegate and later calls reuse it.
            If (Me.ReplicateBusinessDayOperationCompleted Is Nothing) Then
                Me.ReplicateBusinessDayOperationCompleted = AddressOf Me.OnReplicateBusinessDayOperationCompleted
            End If
            ' The argument array here must match the one used by the synchronous and Begin forms.
            ' A change to one of the three copies has to be repeated in the other two, or the
            ' forms will send different messages.
            Me.InvokeAsync("ReplicateBusinessDay", New Object() {agencyId, clinicId, sourceDate, targetStartDate, targetEndDate, selectedWeeks, selectedDays}, Me.ReplicateBusinessDayOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplicateBusinessDayOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the outcome of this call is discarded.
            If (Not (Me.ReplicateBusinessDayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReplicateBusinessDayCompleted(Me, New ReplicateBusinessDayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the clinic list as an Object array, and each element is written as an anyType
        ''' element carrying its runtime type, so every element must be a type the XML serializer
        ''' can write. The clinic list is the second argument here but the last one in
        ''' GetGroupClassCalendarList.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClinicDetailCalendarList", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClinicDetailCalendarList(ByVal agencyId As String, ByVal selectedClinicIds() As Object, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The order is agency, clinic list, start date, end date, matching this method's own
            ' signature rather than the group class variant.
            Dim results() As Object = Me.Invoke("GetClinicDetailCalendarList", New Object() {agencyId, selectedClinicIds, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetClinicDetailCalendarList(ByVal agencyId As String, ByVal selectedClinicIds() As Object, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four values in the same order as the synchronous call, together with
            ' the caller's callback and state.
            Return Me.BeginInvoke("GetClinicDetailCalendarList", New Object() {agencyId, selectedClinicIds, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetClinicDetailCalendarList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetClinicDetailCalendarListAsync(ByVal agencyId As String, ByVal selectedClinicIds() As Object, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetClinicDetailCalendarListAsync(agencyId, selectedClinicIds, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetClinicDetailCalendarListAsync(ByVal agencyId As String, ByVal selectedClinicIds() As Object, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Shares the lazy delegate pattern. Concurrent Async calls for this list all complete
            ' through the same handler and are told apart only by userState.
            If (Me.GetClinicDetailCalendarListOperationCompleted Is Nothing) Then
                Me.GetClinicDetailCalendarListOperationCompleted = AddressOf Me.OnGetClinicDetailCalendarListOperationCompleted
            End If
            Me.InvokeAsync("GetClinicDetailCalendarList", New Object() {agencyId, selectedClinicIds, startDate, endDate}, Me.GetClinicDetailCalendarListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClinicDetailCalendarListOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there is no subscriber, so list results requested this way
            ' need a handler attached first.
            If (Not (Me.GetClinicDetailCalendarListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClinicDetailCalendarListCompleted(Me, New GetClinicDetailCalendarListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same kinds of inputs as GetClinicDetailCalendarList, but the clinic array
        ''' comes last. When moving a call site between the two methods, reorder the arguments;
        ''' swapping startDate and endDate compiles silently because both are Date.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetGroupClassCalendarList", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetGroupClassCalendarList(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedClinicIds() As Object) As String
            ' The order is agency, start date, end date, clinic list, which differs from the
            ' clinic detail list even though the values are the same kinds.
            Dim results() As Object = Me.Invoke("GetGroupClassCalendarList", New Object() {agencyId, startDate, endDate, selectedClinicIds})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGroupClassCalendarList(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedClinicIds() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetGroupClassCalendarList", New Object() {agencyId, startDate, endDate, selectedClinicIds}, callback, asyncState)
        End Function
        
        Public Function EndGetGroupClassCalendarList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGroupClassCalendarListAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedClinicIds() As Object)
            Me.GetGroupClassCalendarListAsync(agencyId, startDate, endDate, selectedClinicIds, Nothing)
        End Sub
        
        Public Overloads Sub GetGroupClassCalendarListAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedClinicIds() As Object, ByVal userState As Object)
            ' Same lazy delegate creation, so the private completion handler below is reached only
            ' through InvokeAsync.
            If (Me.GetGroupClassCalendarListOperationCompleted Is Nothing) Then
                Me.GetGroupClassCalendarListOperationCompleted = AddressOf Me.OnGetGroupClassCalendarListOperationCompleted
            End If
            Me.InvokeAsync("GetGroupClassCalendarList", New Object() {agencyId, startDate, endDate, selectedClinicIds}, Me.GetGroupClassCalendarListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroupClassCalendarListOperationCompleted(ByVal arg As Object)
            ' The handler is skipped when there is no subscriber, dropping the result and any
            ' error.
            If (Not (Me.GetGroupClassCalendarListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGroupClassCalendarListCompleted(Me, New GetGroupClassCalendarListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole appointment travels as one XML string. The serializer escapes its markup as
        ''' element text, and the service has to parse it back into an appointment.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveAppointment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAppointment(ByVal appointmentXml As String) As String
            ' One-element argument array. Passing Nothing sends a nil string for the appointment
            ' rather than being rejected here.
            Dim results() As Object = Me.Invoke("SaveAppointment", New Object() {appointmentXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveAppointment(ByVal appointmentXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAppointment", New Object() {appointmentXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveAppointment(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveAppointmentAsync(ByVal appointmentXml As String)
            Me.SaveAppointmentAsync(appointmentXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveAppointmentAsync(ByVal appointmentXml As String, ByVal userState As Object)
            ' Built once and reused across calls, in the same way as the other operations.
            If (Me.SaveAppointmentOperationCompleted Is Nothing) Then
                Me.SaveAppointmentOperationCompleted = AddressOf Me.OnSaveAppointmentOperationCompleted
            End If
            Me.InvokeAsync("SaveAppointment", New Object() {appointmentXml}, Me.SaveAppointmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAppointmentOperationCompleted(ByVal arg As Object)
            ' Saves completed through this path are lost to the caller unless
            ' SaveAppointmentCompleted has a subscriber.
            If (Not (Me.SaveAppointmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAppointmentCompleted(Me, New SaveAppointmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There is no return value, so success is signalled only by the absence of an exception.
        ''' The type string and id are sent as given.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteAppointment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteAppointment(ByVal type As String, ByVal id As Integer)
            ' The reply array from Invoke is ignored because the operation returns nothing.
            Me.Invoke("DeleteAppointment", New Object() {type, id})
        End Sub
        
        Public Function BeginDeleteAppointment(ByVal type As String, ByVal id As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAppointment", New Object() {type, id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still needs to be called, because it is where a fault from BeginDeleteAppointment is
        ''' rethrown even though there is no result to collect.
        ''' </summary>
        Public Sub EndDeleteAppointment(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteAppointmentAsync(ByVal type As String, ByVal id As Integer)
            Me.DeleteAppointmentAsync(type, id, Nothing)
        End Sub
        
        Public Overloads Sub DeleteAppointmentAsync(ByVal type As String, ByVal id As Integer, ByVal userState As Object)
            ' Same lazy delegate creation as the operations that return a value.
            If (Me.DeleteAppointmentOperationCompleted Is Nothing) Then
                Me.DeleteAppointmentOperationCompleted = AddressOf Me.OnDeleteAppointmentOperationCompleted
            End If
            Me.InvokeAsync("DeleteAppointment", New Object() {type, id}, Me.DeleteAppointmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAppointmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAppointmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises plain AsyncCompletedEventArgs without Results, because the call returns
                ' nothing. Handlers learn the outcome only from Error and Cancelled.
                RaiseEvent DeleteAppointmentCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one appointment by integer id, and the reply is returned as a single string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetAppointment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAppointment(ByVal appointmentId As Integer) As String
            ' The array holds only the id.
            Dim results() As Object = Me.Invoke("GetAppointment", New Object() {appointmentId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAppointment(ByVal appointmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppointment", New Object() {appointmentId}, callback, asyncState)
        End Function
        
        Public Function EndGetAppointment(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppointmentAsync(ByVal appointmentId As Integer)
            Me.GetAppointmentAsync(appointmentId, Nothing)
        End Sub
        
        Public Overloads Sub GetAppointmentAsync(ByVal appointmentId As Integer, ByVal userState As Object)
            ' Reuses the delegate after the first call, as the other operations do.
            If (Me.GetAppointmentOperationCompleted Is Nothing) Then
                Me.GetAppointmentOperationCompleted = AddressOf Me.OnGetAppointmentOperationCompleted
            End If
            Me.InvokeAsync("GetAppointment", New Object() {appointmentId}, Me.GetAppointmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when there is no subscriber, as with every other Completed
            ' event here.
            If (Not (Me.GetAppointmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentCompleted(Me, New GetAppointmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The .NET method name differs from every name on the wire. The MessageName
        ''' SaveClassEnrollment1 identifies the operation to the proxy, while the request element,
        ''' response element, result element and SOAP action all use SaveGroupClassEnrollment.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveClassEnrollment1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveGroupClassEnrollment", RequestElementName:="SaveGroupClassEnrollment", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="SaveGroupClassEnrollmentResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveClassEnrollment(ByVal classEnrollmentXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveGroupClassEnrollmentResult")> String
            ' Invoke receives the MessageName, not the method name, so this string must change
            ' together with the WebMethodAttribute above. The Begin, End and Async members below
            ' use the same name.
            Dim results() As Object = Me.Invoke("SaveClassEnrollment1", New Object() {classEnrollmentXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin, End and Async members are named after the MessageName, so they carry the 1
        ''' suffix while the synchronous method does not.
        ''' </summary>
        Public Function BeginSaveClassEnrollment1(ByVal classEnrollmentXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveClassEnrollment1", New Object() {classEnrollmentXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveClassEnrollment1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveClassEnrollment1Async(ByVal classEnrollmentXml As String)
            Me.SaveClassEnrollment1Async(classEnrollmentXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveClassEnrollment1Async(ByVal classEnrollmentXml As String, ByVal userState As Object)
            ' The completion delegate and event for this operation also use the MessageName form
            ' of the name.
            If (Me.SaveClassEnrollment1OperationCompleted Is Nothing) Then
                Me.SaveClassEnrollment1OperationCompleted = AddressOf Me.OnSaveClassEnrollment1OperationCompleted
            End If
            Me.InvokeAsync("SaveClassEnrollment1", New Object() {classEnrollmentXml}, Me.SaveClassEnrollment1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveClassEnrollment1OperationCompleted(ByVal arg As Object)
            ' The enrollment result is dropped when SaveClassEnrollment1Completed has no
            ' subscriber.
            If (Not (Me.SaveClassEnrollment1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveClassEnrollment1Completed(Me, New SaveClassEnrollment1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Moves appointments between clinics and dates. The time range is given as two strings
        ''' whose format the service defines, and the Boolean flag is sent as xs:boolean.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/RescheduleBlockOfAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RescheduleBlockOfAppointments(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, ByVal printAppointmentnoticesNow As Boolean) As String
            ' The order is agency, from clinic, to clinic, from date, the two time-range strings,
            ' to date, then the flag. toDate comes after the time range rather than next to
            ' fromDate, and the paired clinic ids and dates share types, so a swap compiles
            ' without any warning.
            Dim results() As Object = Me.Invoke("RescheduleBlockOfAppointments", New Object() {agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, endTimeRange, toDate, printAppointmentnoticesNow})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRescheduleBlockOfAppointments(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, ByVal printAppointmentnoticesNow As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RescheduleBlockOfAppointments", New Object() {agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, endTimeRange, toDate, printAppointmentnoticesNow}, callback, asyncState)
        End Function
        
        Public Function EndRescheduleBlockOfAppointments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RescheduleBlockOfAppointmentsAsync(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, ByVal printAppointmentnoticesNow As Boolean)
            Me.RescheduleBlockOfAppointmentsAsync(agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, endTimeRange, toDate, printAppointmentnoticesNow, Nothing)
        End Sub
        
        Public Overloads Sub RescheduleBlockOfAppointmentsAsync(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, ByVal printAppointmentnoticesNow As Boolean, ByVal userState As Object)
            ' Same lazy delegate creation as the other operations.
            If (Me.RescheduleBlockOfAppointmentsOperationCompleted Is Nothing) Then
                Me.RescheduleBlockOfAppointmentsOperationCompleted = AddressOf Me.OnRescheduleBlockOfAppointmentsOperationCompleted
            End If
            Me.InvokeAsync("RescheduleBlockOfAppointments", New Object() {agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, endTimeRange, toDate, printAppointmentnoticesNow}, Me.RescheduleBlockOfAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRescheduleBlockOfAppointmentsOperationCompleted(ByVal arg As Object)
            ' The result is dropped without a subscriber, and for this operation that includes any
            ' error from the reschedule.
            If (Not (Me.RescheduleBlockOfAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RescheduleBlockOfAppointmentsCompleted(Me, New RescheduleBlockOfAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
