' Client-side proxy calls to a remote SOAP calendar service that handles appointment types and
' resources, holidays, business days, class schedules and resource replication. Each operation is
' exposed four ways: a blocking method that packs its arguments into an object array for Invoke, a
' Begin/End pair over BeginInvoke/EndInvoke, Async overloads over InvokeAsync, and a private
' completion handler that turns InvokeCompletedEventArgs into the matching Completed event. All
' four forms find the operation by the same name string, and the blocking method's SOAP attributes
' and parameter list define the wire format they share. The Async overloads create one callback
' delegate per operation on first use and keep it on the instance for later calls.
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
        ''' Runs when an asynchronous delete of an appointment type finishes, on the synchronization
        ''' context that was current when InvokeAsync was called, such as a UI thread. The delete
        ''' returns nothing, so only the error, the cancel flag and the user state are passed on.
        ''' </summary>
        Private Sub OnDeleteAppointmentTypeOperationCompleted(ByVal arg As Object)
            ' DeleteAppointmentTypeCompletedEvent is the backing delegate VB keeps for the
            ' DeleteAppointmentTypeCompleted event; it is Nothing while nobody subscribes, and
            ' then the cast and the event-args allocation are skipped.
            If (Not (Me.DeleteAppointmentTypeCompletedEvent) Is Nothing) Then
                ' The argument is typed Object because InvokeAsync takes a SendOrPostCallback;
                ' what it passes back is an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures are not thrown on this path; a SOAP fault or transport error arrives in
                ' invokeArgs.Error, so subscribers must check Error before treating the call as
                ' done.
                RaiseEvent DeleteAppointmentTypeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action string and the request and response namespaces must match what the
        ''' service publishes, or the server cannot route or parse the call; the resource travels as
        ''' one XML string argument.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveAppointmentResource", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAppointmentResource(ByVal appointmentResourceXml As String) As String
            ' The string must equal this method's name, because Invoke looks the method up by it
            ' and reads the attributes above to build the envelope; the array must follow the
            ' declared parameter order. A SOAP fault is thrown from here as a SoapException.
            Dim results() As Object = Me.Invoke("SaveAppointmentResource", New Object() {appointmentResourceXml})
            ' Invoke returns the reply values in an array whose element 0 is the return value; a
            ' Nothing reply is returned as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns immediately. The callback is called directly when the reply arrives, without the
        ''' context marshalling the Async overloads provide, and asyncState comes back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSaveAppointmentResource(ByVal appointmentResourceXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAppointmentResource", New Object() {appointmentResourceXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult from BeginSaveAppointmentResource; EndInvoke waits for the call
        ''' to finish, rethrows any failure, and then element 0 holds the string the service
        ''' returned.
        ''' </summary>
        Public Function EndSaveAppointmentResource(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so overlapping saves cannot be told apart in the Completed
        ''' event or cancelled one by one.
        ''' </summary>
        Public Overloads Sub SaveAppointmentResourceAsync(ByVal appointmentResourceXml As String)
            Me.SaveAppointmentResourceAsync(appointmentResourceXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveAppointmentResourceAsync(ByVal appointmentResourceXml As String, ByVal userState As Object)
            ' The delegate is created only on the first Async call and kept on the instance, so
            ' later calls reuse the same callback.
            If (Me.SaveAppointmentResourceOperationCompleted Is Nothing) Then
                Me.SaveAppointmentResourceOperationCompleted = AddressOf Me.OnSaveAppointmentResourceOperationCompleted
            End If
            ' InvokeAsync returns at once and later posts the cached callback through the context
            ' current at this call; userState is the key CancelAsync uses to cancel this
            ' particular call.
            Me.InvokeAsync("SaveAppointmentResource", New Object() {appointmentResourceXml}, Me.SaveAppointmentResourceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAppointmentResourceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAppointmentResourceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns a value, so unlike the delete handlers it passes
                ' invokeArgs.Results into SaveAppointmentResourceCompletedEventArgs, which exposes
                ' the returned string to subscribers.
                RaiseEvent SaveAppointmentResourceCompleted(Me, New SaveAppointmentResourceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two attributes are listed in the other order here, which changes nothing; the
        ''' operation returns no value, so its reply carries none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteAppointmentResource", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub DeleteAppointmentResource(ByVal appointmentResourceXml As String)
            ' The result array is ignored because nothing is returned, but a fault or transport
            ' error still throws from this call.
            Me.Invoke("DeleteAppointmentResource", New Object() {appointmentResourceXml})
        End Sub
        
        ''' <summary>
        ''' Begin half of the delete; the IAsyncResult it returns must be handed to
        ''' EndDeleteAppointmentResource.
        ''' </summary>
        Public Function BeginDeleteAppointmentResource(ByVal appointmentResourceXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAppointmentResource", New Object() {appointmentResourceXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Even with no return value this must be called: it is where the caller waits for the call
        ''' to end and where a failed delete's exception is rethrown.
        ''' </summary>
        Public Sub EndDeleteAppointmentResource(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteAppointmentResourceAsync(ByVal appointmentResourceXml As String)
            Me.DeleteAppointmentResourceAsync(appointmentResourceXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy creation and reuse of a per-operation delegate as the other Async overloads,
        ''' so concurrent deletes share one callback and are told apart only by userState.
        ''' </summary>
        Public Overloads Sub DeleteAppointmentResourceAsync(ByVal appointmentResourceXml As String, ByVal userState As Object)
            If (Me.DeleteAppointmentResourceOperationCompleted Is Nothing) Then
                Me.DeleteAppointmentResourceOperationCompleted = AddressOf Me.OnDeleteAppointmentResourceOperationCompleted
            End If
            Me.InvokeAsync("DeleteAppointmentResource", New Object() {appointmentResourceXml}, Me.DeleteAppointmentResourceOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAppointmentResourceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAppointmentResourceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs is used because the delete has no result to hand on.
                RaiseEvent DeleteAppointmentResourceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves a holiday passed as XML text; being a Sub, the caller learns only whether the call
        ''' succeeded or threw, not any key or status.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveHoliday", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveHoliday(ByVal holidayXml As String)
            ' The single holidayXml string is the whole request body payload; any validation of
            ' its content happens on the service side of the call.
            Me.Invoke("SaveHoliday", New Object() {holidayXml})
        End Sub
        
        ''' <summary>
        ''' Begins the holiday save without blocking; pair the returned IAsyncResult with
        ''' EndSaveHoliday.
        ''' </summary>
        Public Function BeginSaveHoliday(ByVal holidayXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHoliday", New Object() {holidayXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the save to finish and rethrows any failure; nothing is returned.
        ''' </summary>
        Public Sub EndSaveHoliday(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SaveHolidayAsync(ByVal holidayXml As String)
            Me.SaveHolidayAsync(holidayXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' A second call with the same instance reuses the delegate stored on the first call.
        ''' </summary>
        Public Overloads Sub SaveHolidayAsync(ByVal holidayXml As String, ByVal userState As Object)
            If (Me.SaveHolidayOperationCompleted Is Nothing) Then
                Me.SaveHolidayOperationCompleted = AddressOf Me.OnSaveHolidayOperationCompleted
            End If
            ' Completion reaches OnSaveHolidayOperationCompleted, which raises
            ' SaveHolidayCompleted with no result value.
            Me.InvokeAsync("SaveHoliday", New Object() {holidayXml}, Me.SaveHolidayOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHolidayOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHolidayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHolidayCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The holiday to delete is named by the XML document passed in rather than by a separate
        ''' key argument.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteHoliday", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteHoliday(ByVal holidayXml As String)
            ' Throws on failure; a successful call returns nothing.
            Me.Invoke("DeleteHoliday", New Object() {holidayXml})
        End Sub
        
        Public Function BeginDeleteHoliday(ByVal holidayXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteHoliday", New Object() {holidayXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any error raised during the asynchronous delete.
        ''' </summary>
        Public Sub EndDeleteHoliday(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteHolidayAsync(ByVal holidayXml As String)
            Me.DeleteHolidayAsync(holidayXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState becomes invokeArgs.UserState in the Completed event, letting one handler match
        ''' completions to requests.
        ''' </summary>
        Public Overloads Sub DeleteHolidayAsync(ByVal holidayXml As String, ByVal userState As Object)
            If (Me.DeleteHolidayOperationCompleted Is Nothing) Then
                Me.DeleteHolidayOperationCompleted = AddressOf Me.OnDeleteHolidayOperationCompleted
            End If
            Me.InvokeAsync("DeleteHoliday", New Object() {holidayXml}, Me.DeleteHolidayOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteHolidayOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteHolidayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteHolidayCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes agency and clinic ids, a start and end date and two strings, in the order
        ''' selectedDays then selectedWeeks; the service returns a string.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveBusinessDays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedDays As String, ByVal selectedWeeks As String) As String
            ' Values are matched to parameters by position, so the array must stay in declared
            ' order; the Date arguments are serialized as xsd:dateTime, which sends the time of
            ' day and, depending on each value's Kind, a time-zone offset.
            Dim results() As Object = Me.Invoke("SaveBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedDays, selectedWeeks})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The extra callback and asyncState parameters follow the six service arguments, which
        ''' keep the same order as in SaveBusinessDays.
        ''' </summary>
        Public Function BeginSaveBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedDays As String, ByVal selectedWeeks As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedDays, selectedWeeks}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 of the reply is the string the service returned for the range save.
        ''' </summary>
        Public Function EndSaveBusinessDays(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedDays As String, ByVal selectedWeeks As String)
            Me.SaveBusinessDaysAsync(agencyId, clinicId, startDate, endDate, selectedDays, selectedWeeks, Nothing)
        End Sub
        
        ''' <summary>
        ''' All six arguments are boxed into one array along with userState; the two Date values are
        ''' boxed copies.
        ''' </summary>
        Public Overloads Sub SaveBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedDays As String, ByVal selectedWeeks As String, ByVal userState As Object)
            If (Me.SaveBusinessDaysOperationCompleted Is Nothing) Then
                Me.SaveBusinessDaysOperationCompleted = AddressOf Me.OnSaveBusinessDaysOperationCompleted
            End If
            Me.InvokeAsync("SaveBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedDays, selectedWeeks}, Me.SaveBusinessDaysOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBusinessDaysOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBusinessDaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is passed on so SaveBusinessDaysCompletedEventArgs can expose
                ' the returned string.
                RaiseEvent SaveBusinessDaysCompleted(Me, New SaveBusinessDaysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declares selectedWeeks before selectedDays, the reverse of SaveBusinessDays; both are
        ''' Strings, so a caller who swaps them by copying the other call's argument order compiles
        ''' without warning and sends each value under the wrong element.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/ClearBusinessDays", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClearBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String) As String
            ' Array order follows this method's own signature, weeks then days, and each value is
            ' labeled on the wire by the parameter name at its position.
            Dim results() As Object = Me.Invoke("ClearBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same weeks-then-days order as the blocking method; keep the three forms in step if the
        ''' signature changes.
        ''' </summary>
        Public Function BeginClearBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClearBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the reply, the string the service sent back after clearing.
        ''' </summary>
        Public Function EndClearBusinessDays(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ClearBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String)
            Me.ClearBusinessDaysAsync(agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazily created ClearBusinessDays delegate across calls on this instance.
        ''' </summary>
        Public Overloads Sub ClearBusinessDaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal selectedWeeks As String, ByVal selectedDays As String, ByVal userState As Object)
            If (Me.ClearBusinessDaysOperationCompleted Is Nothing) Then
                Me.ClearBusinessDaysOperationCompleted = AddressOf Me.OnClearBusinessDaysOperationCompleted
            End If
            Me.InvokeAsync("ClearBusinessDays", New Object() {agencyId, clinicId, startDate, endDate, selectedWeeks, selectedDays}, Me.ClearBusinessDaysOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearBusinessDaysOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearBusinessDaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ClearBusinessDaysCompletedEventArgs receives the result array so subscribers can
                ' read the returned string.
                RaiseEvent ClearBusinessDaysCompleted(Me, New ClearBusinessDaysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves one business day given as XML, unlike SaveBusinessDays, which takes ids, a date
        ''' range and day and week selections.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveBusinessDay", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveBusinessDay(ByVal businessDayXml As String) As String
            ' One XML argument in, one string out at element 0 of the reply.
            Dim results() As Object = Me.Invoke("SaveBusinessDay", New Object() {businessDayXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the single-day save; finish it with EndSaveBusinessDay.
        ''' </summary>
        Public Function BeginSaveBusinessDay(ByVal businessDayXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBusinessDay", New Object() {businessDayXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure and otherwise returns the service's string.
        ''' </summary>
        Public Function EndSaveBusinessDay(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveBusinessDayAsync(ByVal businessDayXml As String)
            Me.SaveBusinessDayAsync(businessDayXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveBusinessDayAsync(ByVal businessDayXml As String, ByVal userState As Object)
            If (Me.SaveBusinessDayOperationCompleted Is Nothing) Then
                Me.SaveBusinessDayOperationCompleted = AddressOf Me.OnSaveBusinessDayOperationCompleted
            End If
            ' Completion arrives through the cached delegate as SaveBusinessDayCompleted.
            Me.InvokeAsync("SaveBusinessDay", New Object() {businessDayXml}, Me.SaveBusinessDayOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBusinessDayOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBusinessDayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array is passed on so the event args can hand out the returned
                ' string.
                RaiseEvent SaveBusinessDayCompleted(Me, New SaveBusinessDayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads the business day for one agency, clinic and date; the reply is a single string.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetBusinessDay", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBusinessDay(ByVal agencyId As String, ByVal clinicId As String, ByVal businessDate As Date) As String
            ' businessDate goes out as xsd:dateTime, so its time of day and Kind are sent as they
            ' are; nothing here truncates it to a date.
            Dim results() As Object = Me.Invoke("GetBusinessDay", New Object() {agencyId, clinicId, businessDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three lookup arguments keep the same order as in GetBusinessDay.
        ''' </summary>
        Public Function BeginGetBusinessDay(ByVal agencyId As String, ByVal clinicId As String, ByVal businessDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessDay", New Object() {agencyId, clinicId, businessDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 holds the string returned for the requested date.
        ''' </summary>
        Public Function EndGetBusinessDay(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBusinessDayAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal businessDate As Date)
            Me.GetBusinessDayAsync(agencyId, clinicId, businessDate, Nothing)
        End Sub
        
        Public Overloads Sub GetBusinessDayAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal businessDate As Date, ByVal userState As Object)
            If (Me.GetBusinessDayOperationCompleted Is Nothing) Then
                Me.GetBusinessDayOperationCompleted = AddressOf Me.OnGetBusinessDayOperationCompleted
            End If
            ' userState lets a handler match each reply to the date it asked for when several
            ' lookups overlap.
            Me.InvokeAsync("GetBusinessDay", New Object() {agencyId, clinicId, businessDate}, Me.GetBusinessDayOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBusinessDayOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBusinessDayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetBusinessDayCompletedEventArgs receives the result array, from which the
                ' returned string is read.
                RaiseEvent GetBusinessDayCompleted(Me, New GetBusinessDayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire names differ from the VB name: MessageName GetClassSchedules2 is what Invoke
        ''' and the other forms look up, while the request, response and result elements are
        ''' GetClassSchedulesAgencyId, GetClassSchedulesAgencyIdResponse and
        ''' GetClassSchedulesAgencyIdResult. Changing any of these breaks matching with the service
        ''' even though callers still see GetClassSchedules.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassSchedulesAgencyId", RequestElementName:="GetClassSchedulesAgencyId", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetClassSchedulesAgencyIdResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetClassSchedules2")>  _
        Public Function GetClassSchedules(ByVal agencyId As String, ByVal clinicId As String) As <System.Xml.Serialization.XmlElementAttribute("GetClassSchedulesAgencyIdResult")> String
            ' Invoke is given the MessageName, not the VB method name, because a method with a
            ' MessageName is looked up under that name.
            Dim results() As Object = Me.Invoke("GetClassSchedules2", New Object() {agencyId, clinicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin, End and Async forms carry the 2 suffix of the MessageName, so their names do
        ''' not match the blocking GetClassSchedules.
        ''' </summary>
        Public Function BeginGetClassSchedules2(ByVal agencyId As String, ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClassSchedules2", New Object() {agencyId, clinicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 holds the string read from the GetClassSchedulesAgencyIdResult element.
        ''' </summary>
        Public Function EndGetClassSchedules2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetClassSchedules2Async(ByVal agencyId As String, ByVal clinicId As String)
            Me.GetClassSchedules2Async(agencyId, clinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the GetClassSchedules2 delegate on first use like the other operations.
        ''' </summary>
        Public Overloads Sub GetClassSchedules2Async(ByVal agencyId As String, ByVal clinicId As String, ByVal userState As Object)
            If (Me.GetClassSchedules2OperationCompleted Is Nothing) Then
                Me.GetClassSchedules2OperationCompleted = AddressOf Me.OnGetClassSchedules2OperationCompleted
            End If
            ' Same MessageName string as the blocking call, so both paths reach the same service
            ' binding.
            Me.InvokeAsync("GetClassSchedules2", New Object() {agencyId, clinicId}, Me.GetClassSchedules2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClassSchedules2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClassSchedules2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetClassSchedules2CompletedEventArgs is built from the result array and hands
                ' the returned string to subscribers.
                RaiseEvent GetClassSchedules2Completed(Me, New GetClassSchedules2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends agency and clinic ids, a date range and two Integer resource ids, source first and
        ''' target second, and receives a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/ReplicateResources", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function ReplicateResources(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal sourceResourceId As Integer, ByVal targetResourceId As Integer) As String
            ' sourceResourceId and targetResourceId are both Integers, so swapping them compiles
            ' silently; the array order decides which value travels as which element.
            Dim results() As Object = Me.Invoke("ReplicateResources", New Object() {agencyId, clinicId, startDate, endDate, sourceResourceId, targetResourceId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the replication call; its IAsyncResult must go to EndReplicateResources.
        ''' </summary>
        Public Function BeginReplicateResources(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal sourceResourceId As Integer, ByVal targetResourceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReplicateResources", New Object() {agencyId, clinicId, startDate, endDate, sourceResourceId, targetResourceId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the replication call to end, rethrows any failure and returns element 0 of the
        ''' reply.
        ''' </summary>
        Public Function EndReplicateResources(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReplicateResourcesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal sourceResourceId As Integer, ByVal targetResourceId As Integer)
            Me.ReplicateResourcesAsync(agencyId, clinicId, startDate, endDate, sourceResourceId, targetResourceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the ReplicateResources delegate once the first Async call has created it.
        ''' </summary>
        Public Overloads Sub ReplicateResourcesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal sourceResourceId As Integer, ByVal targetResourceId As Integer, ByVal userState As Object)
            If (Me.ReplicateResourcesOperationCompleted Is Nothing) Then
                Me.ReplicateResourcesOperationCompleted = AddressOf Me.OnReplicateResourcesOperationCompleted
            End If
            ' Returns at once; the outcome arrives only through ReplicateResourcesCompleted.
            Me.InvokeAsync("ReplicateResources", New Object() {agencyId, clinicId, startDate, endDate, sourceResourceId, targetResourceId}, Me.ReplicateResourcesOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplicateResourcesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReplicateResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is passed on so ReplicateResourcesCompletedEventArgs can give
                ' subscribers the returned string, while a failure arrives in Error.
                RaiseEvent ReplicateResourcesCompleted(Me, New ReplicateResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
