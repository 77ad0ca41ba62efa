' Client-side calls to a set of calendar SOAP operations: saving and deleting class types,
' fetching queued appointments, marking queued and missed appointments printed, checking class
' schedules, fetching initial certifications and group class rosters, decrementing a resource
' column, and marking an enrollment kept. Each operation has a blocking method, a Begin/End pair
' over IAsyncResult, and a pair of event-based Async overloads, and all of them reach the base
' SoapHttpClientProtocol under the same operation name. The base class matches that name to the
' blocking method, so the attributes on that method set the SOAP action, namespaces and extensions
' for every form. For each operation, a lazily created completion delegate field leads into a
' private handler that raises the public Completed event.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/SaveClassType", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveClassType(ByVal classType As String) As String
            ' Invoke looks up the method named "SaveClassType" on this class and serializes the
            ' array elements by position as its parameters, wrapped in an element in the request
            ' namespace. It then posts the request and blocks until the reply is deserialized. A
            ' SOAP fault or transport failure comes back here as an exception.
            Dim results() As Object = Me.Invoke("SaveClassType", New Object() {classType})
            ' results(0) holds the deserialized return value, so the cast gives callers a String
            ' instead of a bare Object.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveClassType(ByVal classType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. Because the name "SaveClassType" is passed, BeginInvoke reuses the
            ' SOAP action, namespaces and any extension attributes declared on the blocking
            ' SaveClassType. The callback runs when the reply arrives, and the returned
            ' IAsyncResult must later be handed to EndSaveClassType.
            Return Me.BeginInvoke("SaveClassType", New Object() {classType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveClassType(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call finishes and rethrows any fault from it. The results
            ' layout comes from the call that produced asyncResult, so that result must come from
            ' BeginSaveClassType for results(0) to be the expected String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClassTypeAsync(ByVal classType As String)
            ' Sends Nothing as the user state, so event handlers cannot tell completions from this
            ' overload apart by UserState.
            Me.SaveClassTypeAsync(classType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClassTypeAsync(ByVal classType As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field. Every later
            ' call on this instance reuses that one delegate instead of allocating a new one per
            ' call.
            If (Me.SaveClassTypeOperationCompleted Is Nothing) Then
                Me.SaveClassTypeOperationCompleted = AddressOf Me.OnSaveClassTypeOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and posts the completion
            ' delegate back to it, for example a UI thread, once the reply arrives. The base class
            ' uses userState to identify each outstanding call and hands it back unchanged in the
            ' event arguments.
            Me.InvokeAsync("SaveClassType", New Object() {classType}, Me.SaveClassTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for every SaveClassTypeAsync call. arg is the InvokeCompletedEventArgs
        ''' the base class builds from the finished call.
        ''' </summary>
        Private Sub OnSaveClassTypeOperationCompleted(ByVal arg As Object)
            ' SaveClassTypeCompletedEvent is the backing field Visual Basic generates for the
            ' event. When no handler is attached it is Nothing, and the outcome, including any
            ' error, is dropped without notice.
            If (Not (Me.SaveClassTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are not thrown here. They travel inside the event
                ' arguments together with the raw results array, so handlers must check Error
                ' before reading a result.
                RaiseEvent SaveClassTypeCompleted(Me, New SaveClassTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DeleteClassType", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteClassType(ByVal classType As String) As String
            ' Same flow as SaveClassType, but the name "DeleteClassType" selects this method's own
            ' SOAP action. The two attributes are listed in the other order, which does not change
            ' how they apply.
            Dim results() As Object = Me.Invoke("DeleteClassType", New Object() {classType})
            ' Casts the single returned element to String for the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteClassType(ByVal classType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the blocking method's attributes through the operation name. The IAsyncResult
            ' must be passed to EndDeleteClassType to get the reply or its fault.
            Return Me.BeginInvoke("DeleteClassType", New Object() {classType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteClassType(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised by the call begun with this asyncResult and unpacks its
            ' String result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteClassTypeAsync(ByVal classType As String)
            ' Forwards with a Nothing user state.
            Me.DeleteClassTypeAsync(classType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteClassTypeAsync(ByVal classType As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate, as the other Async overloads do.
            If (Me.DeleteClassTypeOperationCompleted Is Nothing) Then
                Me.DeleteClassTypeOperationCompleted = AddressOf Me.OnDeleteClassTypeOperationCompleted
            End If
            ' The completion is posted back to the context that was current when this method was
            ' called.
            Me.InvokeAsync("DeleteClassType", New Object() {classType}, Me.DeleteClassTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion notice into the public DeleteClassTypeCompleted event.
        ''' </summary>
        Private Sub OnDeleteClassTypeOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event, and the result or error is discarded.
            If (Not (Me.DeleteClassTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is passed to the typed event arguments, which expose the
                ' returned String.
                RaiseEvent DeleteClassTypeCompleted(Me, New DeleteClassTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkQueuedAppointmentsPrinted", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub MarkQueuedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String)
            ' Subroutine form: Invoke's results array carries no return value and is ignored, but
            ' a fault still surfaces as an exception. The two arrays become two separate parameter
            ' elements in signature order, appointmentIds first and ClassEnrollmentIds second, so
            ' swapping the arguments sends each list under the other's name.
            Me.Invoke("MarkQueuedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds})
        End Sub
        
        '''<remarks/>
        Public Function BeginMarkQueuedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-array payload as the blocking call. The caller still needs
            ' EndMarkQueuedAppointmentsPrinted to learn whether the call failed.
            Return Me.BeginInvoke("MarkQueuedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMarkQueuedAppointmentsPrinted(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, but this call is the only place a fault from the Begin call is
            ' rethrown, so it should not be skipped.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkQueuedAppointmentsPrintedAsync(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String)
            ' Forwards both arrays unchanged with a Nothing user state.
            Me.MarkQueuedAppointmentsPrintedAsync(appointmentIds, ClassEnrollmentIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkQueuedAppointmentsPrintedAsync(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.MarkQueuedAppointmentsPrintedOperationCompleted Is Nothing) Then
                Me.MarkQueuedAppointmentsPrintedOperationCompleted = AddressOf Me.OnMarkQueuedAppointmentsPrintedOperationCompleted
            End If
            ' Starts the call without blocking. The outcome arrives through the completion handler
            ' on the captured context.
            Me.InvokeAsync("MarkQueuedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds}, Me.MarkQueuedAppointmentsPrintedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MarkQueuedAppointmentsPrintedCompleted when a handler is attached, and otherwise
        ''' drops the outcome.
        ''' </summary>
        Private Sub OnMarkQueuedAppointmentsPrintedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkQueuedAppointmentsPrintedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns no value, so the plain AsyncCompletedEventArgs is used,
                ' holding only the error, cancellation flag and user state. invokeArgs.Results is
                ' not passed on.
                RaiseEvent MarkQueuedAppointmentsPrintedCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetQueuedAppointments", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetQueuedAppointments(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' The array order must follow the signature because Invoke maps elements to parameters
            ' by position. For example, a call for agency "A", clinic "C", FromDate and ToDate
            ' builds {"A", "C", FromDate, ToDate} at indexes 0 to 3. Reordering the parameters
            ' means reordering this array and the ones in the Begin and Async forms too. The two
            ' Date values travel as XML dateTime elements.
            Dim results() As Object = Me.Invoke("GetQueuedAppointments", New Object() {AgencyID, ClinicID, FromDate, ToDate})
            ' The reply's single return element is cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetQueuedAppointments(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-element array as the blocking call, so the server sees an
            ' identical request.
            Return Me.BeginInvoke("GetQueuedAppointments", New Object() {AgencyID, ClinicID, FromDate, ToDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetQueuedAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetQueuedAppointments so that results(0) is
            ' this operation's String reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQueuedAppointmentsAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetQueuedAppointmentsAsync(AgencyID, ClinicID, FromDate, ToDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQueuedAppointmentsAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' Caches the completion delegate so repeated calls share it.
            If (Me.GetQueuedAppointmentsOperationCompleted Is Nothing) Then
                Me.GetQueuedAppointmentsOperationCompleted = AddressOf Me.OnGetQueuedAppointmentsOperationCompleted
            End If
            ' The four values are sent in the same positional order as the blocking form.
            Me.InvokeAsync("GetQueuedAppointments", New Object() {AgencyID, ClinicID, FromDate, ToDate}, Me.GetQueuedAppointmentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetQueuedAppointmentsCompleted when there is a subscriber.
        ''' </summary>
        Private Sub OnGetQueuedAppointmentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQueuedAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw results array, from which the String
                ' reply is read.
                RaiseEvent GetQueuedAppointmentsCompleted(Me, New GetQueuedAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkMissedAppointmentsPrinted", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub MarkMissedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String)
            ' Same shape as MarkQueuedAppointmentsPrinted: two arrays sent in signature order and
            ' no return value. Only the operation name, and with it the SOAP action, differs.
            Me.Invoke("MarkMissedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds})
        End Sub
        
        '''<remarks/>
        Public Function BeginMarkMissedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the two-array call. The matching End method must be called to observe
            ' failures.
            Return Me.BeginInvoke("MarkMissedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMarkMissedAppointmentsPrinted(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any fault from the call begun with asyncResult. No value comes back.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkMissedAppointmentsPrintedAsync(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String)
            ' Forwards with a Nothing user state.
            Me.MarkMissedAppointmentsPrintedAsync(appointmentIds, ClassEnrollmentIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkMissedAppointmentsPrintedAsync(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.MarkMissedAppointmentsPrintedOperationCompleted Is Nothing) Then
                Me.MarkMissedAppointmentsPrintedOperationCompleted = AddressOf Me.OnMarkMissedAppointmentsPrintedOperationCompleted
            End If
            ' Starts the call without blocking, and completion returns to the captured context.
            Me.InvokeAsync("MarkMissedAppointmentsPrinted", New Object() {appointmentIds, ClassEnrollmentIds}, Me.MarkMissedAppointmentsPrintedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MarkMissedAppointmentsPrintedCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnMarkMissedAppointmentsPrintedOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkMissedAppointmentsPrintedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so only the error, cancellation and user state reach the
                ' handler.
                RaiseEvent MarkMissedAppointmentsPrintedCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/CheckClassSchedules", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal appointmentResourceId As String, ByVal classTypeId As String) As Boolean
            ' Six values are mapped by position: agency, clinic, the two dates, then the resource
            ' id and the class type id. Passing the two id strings the other way round sends them
            ' under each other's names without any error.
            Dim results() As Object = Me.Invoke("CheckClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, appointmentResourceId, classTypeId})
            ' The single return element is deserialized as a Boolean and unboxed here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal appointmentResourceId As String, ByVal classTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-element array, so the async request matches the blocking one.
            Return Me.BeginInvoke("CheckClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, appointmentResourceId, classTypeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckClassSchedules(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Must receive the IAsyncResult from BeginCheckClassSchedules for results(0) to hold a
            ' Boolean.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the Boolean reply for the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal appointmentResourceId As String, ByVal classTypeId As String)
            ' Forwards with a Nothing user state.
            Me.CheckClassSchedulesAsync(agencyId, clinicId, startDate, endDate, appointmentResourceId, classTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckClassSchedulesAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal appointmentResourceId As String, ByVal classTypeId As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.CheckClassSchedulesOperationCompleted Is Nothing) Then
                Me.CheckClassSchedulesOperationCompleted = AddressOf Me.OnCheckClassSchedulesOperationCompleted
            End If
            ' The outcome is delivered through OnCheckClassSchedulesOperationCompleted on the
            ' captured context.
            Me.InvokeAsync("CheckClassSchedules", New Object() {agencyId, clinicId, startDate, endDate, appointmentResourceId, classTypeId}, Me.CheckClassSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckClassSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckClassSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the raw results array, which holds the Boolean
                ' reply.
                RaiseEvent CheckClassSchedulesCompleted(Me, New CheckClassSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetInitialCertifications", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetInitialCertifications(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String) As Object
            ' Unlike the other operations, ClinicId comes last here, after wicCategories. The
            ' array must keep this signature's order, not the agency-then-clinic order used
            ' elsewhere.
            Dim results() As Object = Me.Invoke("GetInitialCertifications", New Object() {agencyId, startDate, endDate, wicCategories, ClinicId})
            ' The declared return type is Object, so this cast does not convert anything. Callers
            ' get whatever the serializer produced for the return element and must check its
            ' runtime type themselves.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInitialCertifications(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-element array as the blocking call, with ClinicId last.
            Return Me.BeginInvoke("GetInitialCertifications", New Object() {agencyId, startDate, endDate, wicCategories, ClinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInitialCertifications(ByVal asyncResult As System.IAsyncResult) As Object
            ' Returns the untyped reply of the call begun with asyncResult, or rethrows its fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInitialCertificationsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String)
            ' Forwards with a Nothing user state.
            Me.GetInitialCertificationsAsync(agencyId, startDate, endDate, wicCategories, ClinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInitialCertificationsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.GetInitialCertificationsOperationCompleted Is Nothing) Then
                Me.GetInitialCertificationsOperationCompleted = AddressOf Me.OnGetInitialCertificationsOperationCompleted
            End If
            ' Sends the five values in signature order without blocking the caller.
            Me.InvokeAsync("GetInitialCertifications", New Object() {agencyId, startDate, endDate, wicCategories, ClinicId}, Me.GetInitialCertificationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInitialCertificationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInitialCertificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the raw results array, whose element is the
                ' untyped reply.
                RaiseEvent GetInitialCertificationsCompleted(Me, New GetInitialCertificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetGroupClassRosterList", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetGroupClassRosterList(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date) As String
            ' Three values, agency, clinic and one class date, are mapped to parameters by
            ' position.
            Dim results() As Object = Me.Invoke("GetGroupClassRosterList", New Object() {agencyId, clinicId, classDate})
            ' The single return element is cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetGroupClassRosterList(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same three-element array as the blocking call.
            Return Me.BeginInvoke("GetGroupClassRosterList", New Object() {agencyId, clinicId, classDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetGroupClassRosterList(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetGroupClassRosterList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetGroupClassRosterListAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetGroupClassRosterListAsync(agencyId, clinicId, classDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetGroupClassRosterListAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.GetGroupClassRosterListOperationCompleted Is Nothing) Then
                Me.GetGroupClassRosterListOperationCompleted = AddressOf Me.OnGetGroupClassRosterListOperationCompleted
            End If
            ' Starts the call, and the reply comes back through
            ' OnGetGroupClassRosterListOperationCompleted.
            Me.InvokeAsync("GetGroupClassRosterList", New Object() {agencyId, clinicId, classDate}, Me.GetGroupClassRosterListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroupClassRosterListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGroupClassRosterListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event only when a handler exists, passing the raw results array on.
                RaiseEvent GetGroupClassRosterListCompleted(Me, New GetGroupClassRosterListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/DecrementResourceColumn", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DecrementResourceColumn(ByVal appointmentIds As String) As String
            ' appointmentIds is a single String here, not an array as in the printed-marking
            ' calls. It is sent unchanged, and the service decides how any list inside it is read.
            Dim results() As Object = Me.Invoke("DecrementResourceColumn", New Object() {appointmentIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDecrementResourceColumn(ByVal appointmentIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-element array as the blocking call.
            Return Me.BeginInvoke("DecrementResourceColumn", New Object() {appointmentIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDecrementResourceColumn(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault or returns the String reply of the call begun with asyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DecrementResourceColumnAsync(ByVal appointmentIds As String)
            ' Forwards with a Nothing user state.
            Me.DecrementResourceColumnAsync(appointmentIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DecrementResourceColumnAsync(ByVal appointmentIds As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.DecrementResourceColumnOperationCompleted Is Nothing) Then
                Me.DecrementResourceColumnOperationCompleted = AddressOf Me.OnDecrementResourceColumnOperationCompleted
            End If
            Me.InvokeAsync("DecrementResourceColumn", New Object() {appointmentIds}, Me.DecrementResourceColumnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DecrementResourceColumnCompleted when there is a subscriber.
        ''' </summary>
        Private Sub OnDecrementResourceColumnOperationCompleted(ByVal arg As Object)
            If (Not (Me.DecrementResourceColumnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DecrementResourceColumnCompleted(Me, New DecrementResourceColumnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/MarkEnrollmentKept", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarkEnrollmentKept(ByVal enrollmentId As Integer) As String
            ' The Integer is boxed into the parameter array and serialized as an XML int element.
            ' It is the only operation here that takes a numeric id.
            Dim results() As Object = Me.Invoke("MarkEnrollmentKept", New Object() {enrollmentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMarkEnrollmentKept(ByVal enrollmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single boxed Integer as the blocking call.
            Return Me.BeginInvoke("MarkEnrollmentKept", New Object() {enrollmentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMarkEnrollmentKept(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault and casts the single reply element to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MarkEnrollmentKeptAsync(ByVal enrollmentId As Integer)
            ' Forwards with a Nothing user state.
            Me.MarkEnrollmentKeptAsync(enrollmentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkEnrollmentKeptAsync(ByVal enrollmentId As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.MarkEnrollmentKeptOperationCompleted Is Nothing) Then
                Me.MarkEnrollmentKeptOperationCompleted = AddressOf Me.OnMarkEnrollmentKeptOperationCompleted
            End If
            ' Starts the call without blocking, with completion posted to the captured context.
            Me.InvokeAsync("MarkEnrollmentKept", New Object() {enrollmentId}, Me.MarkEnrollmentKeptOperationCompleted, userState)
        End Sub
        
        Private Sub OnMarkEnrollmentKeptOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkEnrollmentKeptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises MarkEnrollmentKeptCompleted only when subscribed, wrapping the raw
                ' results array.
                RaiseEvent MarkEnrollmentKeptCompleted(Me, New MarkEnrollmentKeptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
