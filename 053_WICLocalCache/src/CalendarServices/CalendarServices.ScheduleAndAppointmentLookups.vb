' Client-side SOAP proxy calls to the calendar web service, each sending agency, clinic, household
' or date-range arguments and returning the service's whole reply as one String. Every operation
' comes in three forms: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and event-based Async overloads that pass a per-operation completion delegate to
' InvokeAsync. That delegate is kept in an instance field, created on first use and reused after
' that. It runs a private On...Completed handler, which wraps the base-class results in typed
' event args and raises the matching Completed event. Arguments go into an object array in the
' same order as the method's parameters, and every shown operation reads its reply from element 0
' of the results array.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalendarServices
    
    Partial Public Class CalendarServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Takes the IAsyncResult from a BeginInvoke of the GetHolidays operation. EndInvoke blocks
        ''' until the reply arrives and rethrows any SOAP or transport failure here. Element 0 of
        ''' the returned array holds the String result, and CType turns a missing value into
        ''' Nothing.
        ''' </summary>
        Public Function EndGetHolidays(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a Completed handler cannot tell this call apart from
        ''' other holiday lookups running at the same time. Use the userState overload when several
        ''' calls overlap.
        ''' </summary>
        Public Overloads Sub GetHolidaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetHolidaysAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetHolidaysAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Creates the completion delegate only once per proxy instance, so repeated calls do
            ' not build a new delegate each time. Every pending GetHolidays call shares this
            ' field.
            If (Me.GetHolidaysOperationCompleted Is Nothing) Then
                Me.GetHolidaysOperationCompleted = AddressOf Me.OnGetHolidaysOperationCompleted
            End If
            ' Returns at once. The base class later calls the completion delegate through the
            ' asynchronous operation created for userState, which normally puts the callback on
            ' the synchronization context that was current when this method was called.
            Me.InvokeAsync("GetHolidays", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetHolidaysOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHolidaysOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed when the reply arrives, the result and any error are
            ' dropped silently, so subscribe to GetHolidaysCompleted before starting the call.
            If (Not (Me.GetHolidaysCompletedEvent) Is Nothing) Then
                ' The base class hands the completion callback an InvokeCompletedEventArgs. This
                ' cast relies on that, and it would fail if the handler were wired to any other
                ' caller.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failure or cancellation does not throw here. It travels in Error and
                ' Cancelled, and the raw Results array is passed on for the typed args to read.
                RaiseEvent GetHolidaysCompleted(Me, New GetHolidaysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the four parameters become child elements of one
        ''' request element in the given namespace. The action and namespace strings must match the
        ''' service exactly or the call is rejected.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetScheduleMasters", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetScheduleMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Invoke finds this method's SOAP metadata by reflection using the name string, so the
            ' string must stay equal to the proxy method's own name. The calling thread blocks
            ' until the reply or an exception comes back.
            Dim results() As Object = Me.Invoke("GetScheduleMasters", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply is ready, and
        ''' the caller must then pass the returned IAsyncResult to EndGetScheduleMasters to get the
        ''' String or the error.
        ''' </summary>
        Public Function BeginGetScheduleMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetScheduleMasters", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows here any exception from the asynchronous call, so a failed request only shows
        ''' up when End is called.
        ''' </summary>
        Public Function EndGetScheduleMasters(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that sends no userState, which leaves overlapping schedule-master requests
        ''' indistinguishable in the Completed event.
        ''' </summary>
        Public Overloads Sub GetScheduleMastersAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetScheduleMastersAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetScheduleMastersAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Builds the callback lazily and keeps it in a field, so all later
            ' GetScheduleMastersAsync calls on this proxy reuse the same delegate.
            If (Me.GetScheduleMastersOperationCompleted Is Nothing) Then
                Me.GetScheduleMastersOperationCompleted = AddressOf Me.OnGetScheduleMastersOperationCompleted
            End If
            ' userState is passed through unchanged and comes back on the completed event args. It
            ' is also the key for cancelling this particular call through the base class.
            Me.InvokeAsync("GetScheduleMasters", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetScheduleMastersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetScheduleMastersOperationCompleted(ByVal arg As Object)
            ' Nothing happens when GetScheduleMastersCompleted has no subscribers.
            If (Not (Me.GetScheduleMastersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Keeps the outcome, the error, the cancel flag and the caller's state together,
                ' so handlers must check Error and Cancelled before using the result.
                RaiseEvent GetScheduleMastersCompleted(Me, New GetScheduleMastersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the range queries, this operation adds a household identifier and takes a single
        ''' class date instead of a start and end date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal classDate As Date) As String
            ' The array order agencyId, clinicId, householdId, classDate must match the parameter
            ' order above, because the serializer maps the values to elements by position.
            Dim results() As Object = Me.Invoke("GetClassSchedules", New Object() {agencyId, clinicId, householdId, classDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form packs its arguments the same way as the blocking call. Only
        ''' callback and asyncState are extra, and they are not sent to the service.
        ''' </summary>
        Public Function BeginGetClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal classDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClassSchedules", New Object() {agencyId, clinicId, householdId, classDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String reply of a GetClassSchedules call started by BeginInvoke, and throws
        ''' if that call failed.
        ''' </summary>
        Public Function EndGetClassSchedules(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal classDate As Date)
            Me.GetClassSchedulesAsync(agencyId, clinicId, householdId, classDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the class-schedule request on a background operation. Results arrive only through
        ''' GetClassSchedulesCompleted, together with the supplied userState.
        ''' </summary>
        Public Overloads Sub GetClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal classDate As Date, ByVal userState As Object)
            If (Me.GetClassSchedulesOperationCompleted Is Nothing) Then
                Me.GetClassSchedulesOperationCompleted = AddressOf Me.OnGetClassSchedulesOperationCompleted
            End If
            Me.InvokeAsync("GetClassSchedules", New Object() {agencyId, clinicId, householdId, classDate}, Me.GetClassSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClassSchedulesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody is listening, so an unobserved failure is lost
            ' instead of being thrown.
            If (Not (Me.GetClassSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClassSchedulesCompleted(Me, New GetClassSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the widest query in the file apart from missed appointments: it takes five
        ''' values, household plus a start and end date, each sent as its own wrapped element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetAppointmentMasters", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAppointmentMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The five arguments are sent in signature order. Date is a value type, so startDate
            ' and endDate always carry a value even when the caller leaves them unset.
            Dim results() As Object = Me.Invoke("GetAppointmentMasters", New Object() {agencyId, clinicId, householdId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five arguments as the blocking form, followed by the callback and state that stay
        ''' on the client.
        ''' </summary>
        Public Function BeginGetAppointmentMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppointmentMasters", New Object() {agencyId, clinicId, householdId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetAppointmentMasters call. The reply String or the failure is only
        ''' available after this returns or throws.
        ''' </summary>
        Public Function EndGetAppointmentMasters(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppointmentMastersAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetAppointmentMastersAsync(agencyId, clinicId, householdId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires the private completion handler, then queues the five-argument request with
        ''' the caller's userState.
        ''' </summary>
        Public Overloads Sub GetAppointmentMastersAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetAppointmentMastersOperationCompleted Is Nothing) Then
                Me.GetAppointmentMastersOperationCompleted = AddressOf Me.OnGetAppointmentMastersOperationCompleted
            End If
            Me.InvokeAsync("GetAppointmentMasters", New Object() {agencyId, clinicId, householdId, startDate, endDate}, Me.GetAppointmentMastersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentMastersOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply is discarded.
            If (Not (Me.GetAppointmentMastersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentMastersCompleted(Me, New GetAppointmentMastersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the wire names differ from the method name: the request element is sent as
        ''' GetResourceSchedulesForDate and the reply is read from
        ''' GetResourceSchedulesForDateResponse. The return value comes from the
        ''' GetResourceSchedulesForDateResult element set on the return type below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetResourceSchedulesForDate", RequestElementName:="GetResourceSchedulesForDate", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseElementName:="GetResourceSchedulesForDateResponse", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetResourceSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As <System.Xml.Serialization.XmlElementAttribute("GetResourceSchedulesForDateResult")> String
            ' The name passed to Invoke is the proxy method's name, not the wire name, because
            ' Invoke uses it to find this method's attributes. Renaming the method without
            ' changing this string breaks the lookup.
            Dim results() As Object = Me.Invoke("GetResourceSchedules", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetResourceSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the proxy method name for the same reason as the blocking call, so the
            ' attribute's ForDate element names still apply to the asynchronous request.
            Return Me.BeginInvoke("GetResourceSchedules", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks element 0, which was deserialized from the ForDate result element, and rethrows
        ''' any failure from the asynchronous call.
        ''' </summary>
        Public Function EndGetResourceSchedules(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetResourceSchedulesAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the resource-schedule request under the proxy name. The wire still uses the
        ''' ForDate element names declared on GetResourceSchedules.
        ''' </summary>
        Public Overloads Sub GetResourceSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetResourceSchedulesOperationCompleted Is Nothing) Then
                Me.GetResourceSchedulesOperationCompleted = AddressOf Me.OnGetResourceSchedulesOperationCompleted
            End If
            Me.InvokeAsync("GetResourceSchedules", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetResourceSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResourceSchedulesOperationCompleted(ByVal arg As Object)
            ' The event fires only if a handler was attached before the reply came back.
            If (Not (Me.GetResourceSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResourceSchedulesCompleted(Me, New GetResourceSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same agency, clinic and date-range arguments as the schedule-master query, sent to a
        ''' separate operation and reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetScheduleListItems", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetScheduleListItems(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The reply is a single String, so anything the service returns for the list items
            ' must fit in that one value.
            Dim results() As Object = Me.Invoke("GetScheduleListItems", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetScheduleListItems(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetScheduleListItems", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginGetScheduleListItems. Calling it blocks until the reply arrives if the
        ''' call is still pending.
        ''' </summary>
        Public Function EndGetScheduleListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetScheduleListItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetScheduleListItemsAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on the first call and shared by every later
        ''' asynchronous list-item request from this instance.
        ''' </summary>
        Public Overloads Sub GetScheduleListItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetScheduleListItemsOperationCompleted Is Nothing) Then
                Me.GetScheduleListItemsOperationCompleted = AddressOf Me.OnGetScheduleListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetScheduleListItems", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetScheduleListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetScheduleListItemsOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the result of this call is never seen by anyone.
            If (Not (Me.GetScheduleListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetScheduleListItemsCompleted(Me, New GetScheduleListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A date-range query over agency and clinic. It uses the same four-argument shape and
        ''' order as the schedule and list-item calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetAppointmentLookup", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAppointmentLookup(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The argument order agencyId, clinicId, startDate, endDate must match the signature
            ' for the positional serializer.
            Dim results() As Object = Me.Invoke("GetAppointmentLookup", New Object() {agencyId, clinicId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAppointmentLookup(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppointmentLookup", New Object() {agencyId, clinicId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the lookup String, or rethrows the failure from the call started with
        ''' BeginGetAppointmentLookup.
        ''' </summary>
        Public Function EndGetAppointmentLookup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppointmentLookupAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetAppointmentLookupAsync(agencyId, clinicId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the lookup with the caller's userState, which is handed back on
        ''' GetAppointmentLookupCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetAppointmentLookupAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetAppointmentLookupOperationCompleted Is Nothing) Then
                Me.GetAppointmentLookupOperationCompleted = AddressOf Me.OnGetAppointmentLookupOperationCompleted
            End If
            Me.InvokeAsync("GetAppointmentLookup", New Object() {agencyId, clinicId, startDate, endDate}, Me.GetAppointmentLookupOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentLookupOperationCompleted(ByVal arg As Object)
            ' Results are delivered only to subscribers. Without one, this handler does nothing.
            If (Not (Me.GetAppointmentLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentLookupCompleted(Me, New GetAppointmentLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the agency identifier. Clinic and dates are not part of this request, so the
        ''' reply covers whatever the service returns for the agency as a whole.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetAppointmentResources", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAppointmentResources(ByVal agencyId As String) As String
            ' The one-element array still has to match the single parameter, because the
            ' serializer works by position.
            Dim results() As Object = Me.Invoke("GetAppointmentResources", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAppointmentResources(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppointmentResources", New Object() {agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes an asynchronous resource request and gives back element 0 of the results as a
        ''' String.
        ''' </summary>
        Public Function EndGetAppointmentResources(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppointmentResourcesAsync(ByVal agencyId As String)
            Me.GetAppointmentResourcesAsync(agencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires the resource completion handler once, then sends the agency-only request without
        ''' blocking.
        ''' </summary>
        Public Overloads Sub GetAppointmentResourcesAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetAppointmentResourcesOperationCompleted Is Nothing) Then
                Me.GetAppointmentResourcesOperationCompleted = AddressOf Me.OnGetAppointmentResourcesOperationCompleted
            End If
            Me.InvokeAsync("GetAppointmentResources", New Object() {agencyId}, Me.GetAppointmentResourcesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentResourcesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the resource reply is dropped.
            If (Not (Me.GetAppointmentResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentResourcesCompleted(Me, New GetAppointmentResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Agency-only query. It has the same one-argument shape as the resource call but is sent
        ''' to its own operation and reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetAppointmentTypes", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAppointmentTypes(ByVal agencyId As String) As String
            ' Blocks until the service answers. A SOAP fault from the server surfaces here as an
            ' exception, not as a return value.
            Dim results() As Object = Me.Invoke("GetAppointmentTypes", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAppointmentTypes(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppointmentTypes", New Object() {agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows from here any error from an asynchronous type lookup.
        ''' </summary>
        Public Function EndGetAppointmentTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppointmentTypesAsync(ByVal agencyId As String)
            Me.GetAppointmentTypesAsync(agencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on first use, and then the request runs through InvokeAsync
        ''' with the caller's userState.
        ''' </summary>
        Public Overloads Sub GetAppointmentTypesAsync(ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetAppointmentTypesOperationCompleted Is Nothing) Then
                Me.GetAppointmentTypesOperationCompleted = AddressOf Me.OnGetAppointmentTypesOperationCompleted
            End If
            Me.InvokeAsync("GetAppointmentTypes", New Object() {agencyId}, Me.GetAppointmentTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentTypesOperationCompleted(ByVal arg As Object)
            ' Raises GetAppointmentTypesCompleted only when at least one handler is attached.
            If (Not (Me.GetAppointmentTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppointmentTypesCompleted(Me, New GetAppointmentTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven wrapped elements: agency, clinic, a date range, a category string and two flags.
        ''' The Booleans are sent as their serialized true or false values, and the service decides
        ''' how to use them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetMissedAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMissedAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategory As String, ByVal sortAscending As Boolean, ByVal includeClasses As Boolean) As String
            ' The order agencyId, clinicId, startDate, endDate, wicCategory, sortAscending,
            ' includeClasses must match the parameter list exactly. Two swapped Booleans would
            ' still serialize without error but send the wrong flag values.
            Dim results() As Object = Me.Invoke("GetMissedAppointments", New Object() {agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries all seven service arguments, followed by callback and asyncState, which are used
        ''' only on the client.
        ''' </summary>
        Public Function BeginGetMissedAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategory As String, ByVal sortAscending As Boolean, ByVal includeClasses As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMissedAppointments", New Object() {agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the missed-appointment String once the asynchronous call finishes, or throws
        ''' what that call raised.
        ''' </summary>
        Public Function EndGetMissedAppointments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMissedAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategory As String, ByVal sortAscending As Boolean, ByVal includeClasses As Boolean)
            Me.GetMissedAppointmentsAsync(agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the shared completion delegate, then queues the seven-argument request
        ''' tagged with userState.
        ''' </summary>
        Public Overloads Sub GetMissedAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategory As String, ByVal sortAscending As Boolean, ByVal includeClasses As Boolean, ByVal userState As Object)
            If (Me.GetMissedAppointmentsOperationCompleted Is Nothing) Then
                Me.GetMissedAppointmentsOperationCompleted = AddressOf Me.OnGetMissedAppointmentsOperationCompleted
            End If
            Me.InvokeAsync("GetMissedAppointments", New Object() {agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses}, Me.GetMissedAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMissedAppointmentsOperationCompleted(ByVal arg As Object)
            ' When no handler is attached the missed-appointment reply is discarded.
            If (Not (Me.GetMissedAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the raw results, the error, the cancel flag and the state, and must
                ' check Error before reading the outcome.
                RaiseEvent GetMissedAppointmentsCompleted(Me, New GetMissedAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
