' Provides a SOAP client for the CalendarServices web service, built on SoapHttpClientProtocol.
' Each operation can be called three ways: as a blocking call, as a Begin/End pair following the
' IAsyncResult pattern, or as an Async overload that reports back through a Completed event. Every
' path packs its arguments into an object array in the order the service expects and passes it to
' the base class, which sends the request and returns the response values with the operation's
' result at index 0. The event-based paths share one lazily created callback per operation. A
' CompletedEventArgs class per operation carries that result to event handlers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalendarServices

    Partial Public Class CalendarServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Callback handed to InvokeAsync for DeleteHolidays. It stays Nothing until the first
        ''' DeleteHolidaysAsync call creates it, and that same delegate is reused by every later
        ''' call.
        ''' </summary>
        Private DeleteHolidaysOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for GetCalendarClinicDetailAsync. It is created on first use by the
        ''' userState overload and then kept for the life of this proxy instance.
        ''' </summary>
        Private GetCalendarClinicDetailOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for GetClassEnrollmentReportDataAsync. It follows the same
        ''' create-once rule as the other callback fields.
        ''' </summary>
        Private GetClassEnrollmentReportDataOperationCompleted As System.Threading.SendOrPostCallback

        '''<remarks/>
        Public Overloads Sub DeleteHolidaysAsync(ByVal AgencyID As String, ByVal HolidayDate As Date, ByVal userState As Object)
            ' The delegate is built only on the first call. Later calls skip this step, so the
            ' base class always receives the same callback instance for this operation.
            If (Me.DeleteHolidaysOperationCompleted Is Nothing) Then
                Me.DeleteHolidaysOperationCompleted = AddressOf Me.OnDeleteHolidaysOperationCompleted
            End If
            ' The base class serializes arguments by position, so the array must list AgencyID
            ' before HolidayDate as the service declares them. The call returns at once;
            ' completion arrives later through OnDeleteHolidaysOperationCompleted.
            Me.InvokeAsync("DeleteHolidays", New Object() {AgencyID, HolidayDate}, Me.DeleteHolidaysOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the base class finishes a DeleteHolidays request. arg is the
        ''' InvokeCompletedEventArgs that the base class passes to the callback, which is why the
        ''' cast below is expected to succeed.
        ''' </summary>
        Private Sub OnDeleteHolidaysOperationCompleted(ByVal arg As Object)
            ' DeleteHolidaysCompletedEvent is the delegate field Visual Basic uses to back the
            ' DeleteHolidaysCompleted event. It is Nothing when no handler is attached, and in
            ' that case the completion, including any error, is dropped silently.
            If (Not (Me.DeleteHolidaysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough because nothing from Results is passed
                ' on. A failure reaches handlers only through the Error property and is not thrown
                ' here.
                RaiseEvent DeleteHolidaysCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetCalendarClinicDetail", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetCalendarClinicDetail(ByVal AgencyID As String, ByVal ClinicID As String, ByVal StartDate As String, ByVal EndDate As String) As String
            ' Invoke blocks until the response arrives. A SOAP fault surfaces as a SoapException
            ' and a transport failure as a WebException. On success it returns the response
            ' values, with the operation's return value at index 0.
            Dim results() As Object = Me.Invoke("GetCalendarClinicDetail", New Object() {AgencyID, ClinicID, StartDate, EndDate})
            ' StartDate and EndDate are sent as plain strings, so their format is whatever the
            ' caller supplies; this method does no parsing or checking.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetCalendarClinicDetail(ByVal AgencyID As String, ByVal ClinicID As String, ByVal StartDate As String, ByVal EndDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns immediately. The caller must later pass the returned
            ' IAsyncResult to EndGetCalendarClinicDetail, for example from inside callback, to get
            ' the result or the error.
            Return Me.BeginInvoke("GetCalendarClinicDetail", New Object() {AgencyID, ClinicID, StartDate, EndDate}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetCalendarClinicDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running, and any failure is thrown here
            ' rather than from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetCalendarClinicDetailAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal StartDate As String, ByVal EndDate As String)
            ' Convenience overload that forwards Nothing as userState, so handlers see UserState =
            ' Nothing for calls started this way.
            Me.GetCalendarClinicDetailAsync(AgencyID, ClinicID, StartDate, EndDate, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetCalendarClinicDetailAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal StartDate As String, ByVal EndDate As String, ByVal userState As Object)
            ' Same create-once step as in DeleteHolidaysAsync, applied to this operation's
            ' callback field.
            If (Me.GetCalendarClinicDetailOperationCompleted Is Nothing) Then
                Me.GetCalendarClinicDetailOperationCompleted = AddressOf Me.OnGetCalendarClinicDetailOperationCompleted
            End If
            ' Returns immediately. The base class routes the completion through the
            ' synchronization context that was current when the call started. For a UI thread,
            ' that means the handler runs back on that thread.
            Me.InvokeAsync("GetCalendarClinicDetail", New Object() {AgencyID, ClinicID, StartDate, EndDate}, Me.GetCalendarClinicDetailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion path for GetCalendarClinicDetailAsync. It runs only after InvokeAsync
        ''' finishes, whether the call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetCalendarClinicDetailOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result is discarded and any error goes unreported.
            If (Not (Me.GetCalendarClinicDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike DeleteHolidays, the Results array is passed on. A handler reads the
                ' string through Result, which throws instead of returning a value when the call
                ' failed or was cancelled.
                RaiseEvent GetCalendarClinicDetailCompleted(Me, New GetCalendarClinicDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/CalendarServices/GetClassEnrollmentReportData", RequestNamespace:="http://localhost/Wic.Services/CalendarServices", ResponseNamespace:="http://localhost/Wic.Services/CalendarServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClassEnrollmentReportData(ByVal pClassScheduleIds As String) As String
            ' pClassScheduleIds is sent as a single string. Any set of ids must already be joined
            ' by the caller in the form the service expects, since nothing is split or validated
            ' here.
            Dim results() As Object = Me.Invoke("GetClassEnrollmentReportData", New Object() {pClassScheduleIds})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetClassEnrollmentReportData(ByVal pClassScheduleIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndGetClassEnrollmentReportData. Each IAsyncResult must be ended exactly
            ' once to collect its result or exception.
            Return Me.BeginInvoke("GetClassEnrollmentReportData", New Object() {pClassScheduleIds}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetClassEnrollmentReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' A failed request throws here. On success, element 0 holds the report text.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentReportDataAsync(ByVal pClassScheduleIds As String)
            ' Shortcut that passes Nothing as userState to the overload below, which does the
            ' actual work.
            Me.GetClassEnrollmentReportDataAsync(pClassScheduleIds, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetClassEnrollmentReportDataAsync(ByVal pClassScheduleIds As String, ByVal userState As Object)
            ' First use wires OnGetClassEnrollmentReportDataOperationCompleted into the field, and
            ' later calls reuse it.
            If (Me.GetClassEnrollmentReportDataOperationCompleted Is Nothing) Then
                Me.GetClassEnrollmentReportDataOperationCompleted = AddressOf Me.OnGetClassEnrollmentReportDataOperationCompleted
            End If
            ' The same single-element argument array as the blocking call, so all three calling
            ' styles send identical requests.
            Me.InvokeAsync("GetClassEnrollmentReportData", New Object() {pClassScheduleIds}, Me.GetClassEnrollmentReportDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base class's completion data into the typed event arguments for
        ''' GetClassEnrollmentReportDataCompleted.
        ''' </summary>
        Private Sub OnGetClassEnrollmentReportDataOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is subscribed.
            If (Not (Me.GetClassEnrollmentReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Reading
                ' Result later throws if Error is set or Cancelled is True.
                RaiseEvent GetClassEnrollmentReportDataCompleted(Me, New GetClassEnrollmentReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base member under the same name on this type, and the body only
            ' forwards. The base class aborts the pending Async call that was started with the
            ' matching userState.
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing, or for the String.Empty reference itself, before any
            ' parsing is attempted.
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return False
            End If
            ' New Uri throws UriFormatException for a relative or malformed url, so such input
            ' raises an exception instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must hold. A low port fails even on localhost, and a high port fails on
            ' any other host name.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetBusinessDaysCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the response values exactly as received; only element 0 is ever read. The
        ''' constructor stores the caller's array reference rather than a copy.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend restricts construction to this assembly, so outside code can only receive these
        ''' arguments from events and never build them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, cancelled flag and userState.
            ' RaiseExceptionIfNecessary later reads the first two of these.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. This guarantees results(0) is
                ' read only after a successful call.
                Me.RaiseExceptionIfNecessary()
                ' CType from Object throws InvalidCastException if the first response value is not
                ' a String, and returns Nothing if that value is Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetBusinessHoursCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The same response array pattern as GetBusinessDaysCompletedEventArgs, read only at index
        ''' 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This guard has to come first. After a failed or cancelled call the results array
                ' may hold nothing usable.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetHolidaysCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw response values for the GetHolidays operation, stored as an array reference without
        ''' copying.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Each read of Result repeats this check, so every access throws again when the
                ' operation did not succeed.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetScheduleMastersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Set once in the constructor and never changed, so every read of Result returns the same
        ''' value.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error takes precedence in the check, and only an error-free call that was not
                ' cancelled gets past this line.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetClassSchedulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw response values for GetClassSchedules, with the string result at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Handlers should check Error or Cancelled before reading Result, or be ready for
                ' this call to throw.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAppointmentMastersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw response values for GetAppointmentMasters; the array passed in is kept as is.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The result is returned as plain text and is not parsed here; interpreting it is
                ' up to the handler.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetResourceSchedulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetResourceSchedules, filled from the results the base class supplies
        ''' on completion.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored failure wrapped in TargetInvocationException, so a handler's
                ' catch must look at InnerException to find the original error.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetScheduleListItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetScheduleListItems, and only the first is exposed.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call throws InvalidOperationException here, even when no error was
                ' recorded.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAppointmentLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the response for GetAppointmentLookup until a handler reads Result.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the index access below against results from an unsuccessful call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAppointmentResourcesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetAppointmentResources, stored as the reference passed in.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same success check as every other Result property in this file.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAppointmentTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetAppointmentTypes, with element 0 holding the text result.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a cancel or failure throws instead of returning Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetMissedAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetMissedAppointments. GetMissedAppointments1CompletedEventArgs below
        ''' has the same shape but is a separate type.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the operation failed or was cancelled; otherwise element 0 is cast to
                ' String.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetMissedAppointments1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the response for GetMissedAppointments1. This is a distinct class from
        ''' GetMissedAppointmentsCompletedEventArgs, so the two are not interchangeable in handler
        ''' signatures.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as the other Result getters, applied before the cast.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetParticipantAppointmentScheduleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetParticipantAppointmentSchedule.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Only a successful, uncancelled call gets past this line.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetNoshowAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetNoshowAppointments, kept by reference.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure and cancellation are reported by exception, never by a Nothing result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetClassAttendanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetClassAttendance, with the result string at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This check runs before the array is touched.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetUpcomingAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetUpcomingAppointments. LoadUpcomingAppointmentsCompletedEventArgs
        ''' is a separate type with the same layout.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for failed or cancelled calls; otherwise the cast below runs.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LoadUpcomingAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for LoadUpcomingAppointments.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same success guard as GetUpcomingAppointmentsCompletedEventArgs.Result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetClassEnrollmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetClassEnrollments. Note the plural, as distinct from
        ''' GetClassEnrollmentCompletedEventArgs below.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards against reading results from an unsuccessful call.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetClassEnrollmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetClassEnrollment, the singular form.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before the value is read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class UpdateClassEnrollmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for UpdateClassEnrollment, whose result is a Boolean rather than a
        ''' string.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The guard matters here because a failed call must not be mistaken for a False
                ' result.
                Me.RaiseExceptionIfNecessary()
                ' If element 0 is Nothing, CType to Boolean yields False without throwing, so a
                ' missing value reads as False.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IsDatesFullyBookedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for IsDatesFullyBooked, whose first value is a DataSet rather than a
        ''' string or flag.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before the DataSet is handed out when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary()
                ' Returns the same DataSet instance on every read, so changes a handler makes to
                ' it are visible to later readers of Result.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class UpdateAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for UpdateAppointments, which returns a Boolean.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Checked first so that failure is not reported as a Boolean value.
                Me.RaiseExceptionIfNecessary()
                ' Nothing in element 0 converts to False rather than raising an error.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetSchedulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetSchedules. GetSchedulesAllCompletedEventArgs below is a separate
        ''' type.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation; otherwise the string at index 0 is returned.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetSchedulesAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetSchedulesAll.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same success guard as GetSchedulesCompletedEventArgs.Result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetKeptVsMissedAppointmentListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response values for GetKeptVsMissedAppointmentList, with the result at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation raises an exception here instead of producing a value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetPrescreeningCommentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for GetPrescreeningComments.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the read of element 0 below.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class HasAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for HasAppointments, whose result is a Boolean.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Checked first, since a False result must mean the service answered False, not
                ' that the call failed.
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element 0 becomes False through CType.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveDefaultDurationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response array for SaveDefaultDurations, which returns a string.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The same guard used by every Result property, applied before the final cast.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class
End Namespace
