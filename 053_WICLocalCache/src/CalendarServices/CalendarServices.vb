' Implements a client proxy for a SOAP web service by inheriting SoapHttpClientProtocol, so calls
' go as SOAP messages over HTTP to whatever address the Url property holds. The constructor points
' the proxy at a service on the local host and, when that address is on the local machine, sends
' the default credentials of the current security context. The shadowed Url and
' UseDefaultCredentials properties share the flag useDefaultCredentialsSetExplicitly, which
' records whether a caller chose the credential setting. Moving later to a non-local Url drops the
' default credentials only when the constructor, not a caller, turned them on. Each service
' operation gets its own callback field and completion event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalendarServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CalendarServicesSoap", [Namespace]:="http://localhost/Wic.Services/CalendarServices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Partial Public Class CalendarServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback field per service operation follows, each named after its
        ''' operation. SendOrPostCallback is the delegate type a synchronization context uses to run
        ''' work on its own thread, so each operation has a separate slot for a completion callback.
        ''' </summary>
        Private MarkApptKeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkAppointmentKeptForMemberDuringCheckIssuanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkApptAsUnKeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBusinessDaysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBusinessHoursOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHolidaysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetScheduleMastersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentMastersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResourceSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetScheduleListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentResourcesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMissedAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMissedAppointments1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParticipantAppointmentScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNoshowAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassAttendanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpcomingAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadUpcomingAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassEnrollmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassEnrollmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateClassEnrollmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsDatesFullyBookedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchedulesAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetKeptVsMissedAppointmentListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPrescreeningCommentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClassEnrollmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RescheduleGroupClassOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDefaultDurationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultDurationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyClinicScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DefineResourceSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveResourceScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteResourceScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearResourceSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearGroupClassSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBusinessHourOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteBusinessHourOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassSchedules1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClassScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteClassScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResourceSchedules1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResourceSchedules2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMasterCalendarListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchedules1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DefineBusinessHoursOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAppointmentTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAppointmentTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAppointmentResourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAppointmentResourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveHolidayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteHolidayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBusinessDaysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearBusinessDaysOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBusinessDayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBusinessDayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClassSchedules2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplicateResourcesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DefineGroupClassScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplicateBusinessDayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClinicDetailCalendarListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGroupClassCalendarListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAppointmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAppointmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppointmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClassEnrollment1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RescheduleBlockOfAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClassTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteClassTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkQueuedAppointmentsPrintedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQueuedAppointmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkMissedAppointmentsPrintedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckClassSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInitialCertificationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGroupClassRosterListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DecrementResourceColumnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkEnrollmentKeptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppointmentsScheduledForDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppointmentsScheduledForDateTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppointmentsScheduledForResourceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppointmentsScheduledForResourceDateTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsApptScheduledForDurationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsAppointmentScheduledByStatewicidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResourceColumnOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback fields end here. Each has a counterpart event of a similar name further
        ''' down, typed by its own handler delegate.
        ''' </summary>
        Private SaveHolidaysOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credential setting came from the constructor's local-machine rule.
        ''' Any assignment through the shadowed UseDefaultCredentials setter, or a non-local
        ''' starting Url, makes it True. While it is True, the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets up the proxy's starting address and credential state. Because Me.Url runs the
        ''' shadowed setter, the setter's credential check also runs during construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter rather than MyBase.Url. The credentials
            ' decision below is based on the address assigned here.
            Me.Url = "http://localhost/Wic.Services/CalendarServices.asmx"
            ' IsLocalFileSystemWebService, inherited from the web client protocol base class,
            ' reports whether the address refers to the local computer. The credential defaults
            ' depend only on that answer.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which turns on default credentials and also
                ' sets the explicit flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above. It undoes the flag that the shadowed
                ' setter just raised, marking the credentials as chosen by this constructor rather
                ' than by a caller. Swapping the two lines would leave the flag True, and the Url
                ' setter would then never clear these credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address counts as an explicit choice, so no later change of
                ' Url will alter the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also withdraw credentials that
        ''' were only turned on because the old address was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading goes straight to the base value, with no extra logic.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current address is local, nobody set
                ' credentials explicitly, and the new address is not local. For example, after
                ' default construction against a local host, assigning a remote address clears
                ' default credentials. Assigning another local address, or setting
                ' UseDefaultCredentials first, keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the
                    ' explicit flag stays False. Going through Me.UseDefaultCredentials here would
                    ' mark this automatic change as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is replaced only after the check. The check needs the old value in
                ' MyBase.Url to compare against the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment by code using this proxy is recorded
        ''' as an explicit choice. That choice then shields it from the Url setter's automatic
        ''' reset.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base property is updated first, and then the flag records that this value
                ' was chosen on purpose.
                MyBase.UseDefaultCredentials = value
                ' Once this is True, nothing in this class sets it back to False except the
                ' constructor's local-address branch, which runs only during construction.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The completion events start here, each declared with its own handler delegate type, so
        ''' subscribers receive operation-specific event data. Handlers are attached with AddHandler
        ''' or a WithEvents field, following the usual Visual Basic event rules.
        ''' </summary>
        Public Event MarkApptKeptCompleted As MarkApptKeptCompletedEventHandler
        
        Public Event MarkAppointmentKeptForMemberDuringCheckIssuanceCompleted As MarkAppointmentKeptForMemberDuringCheckIssuanceCompletedEventHandler
        
        Public Event MarkApptAsUnKeptCompleted As MarkApptAsUnKeptCompletedEventHandler
        
        Public Event GetBusinessDaysCompleted As GetBusinessDaysCompletedEventHandler
        
        Public Event GetBusinessHoursCompleted As GetBusinessHoursCompletedEventHandler
        
        Public Event GetHolidaysCompleted As GetHolidaysCompletedEventHandler
        
        Public Event GetScheduleMastersCompleted As GetScheduleMastersCompletedEventHandler
        
        Public Event GetClassSchedulesCompleted As GetClassSchedulesCompletedEventHandler
        
        Public Event GetAppointmentMastersCompleted As GetAppointmentMastersCompletedEventHandler
        
        Public Event GetResourceSchedulesCompleted As GetResourceSchedulesCompletedEventHandler
        
        Public Event GetScheduleListItemsCompleted As GetScheduleListItemsCompletedEventHandler
        
        Public Event GetAppointmentLookupCompleted As GetAppointmentLookupCompletedEventHandler
        
        Public Event GetAppointmentResourcesCompleted As GetAppointmentResourcesCompletedEventHandler
        
        Public Event GetAppointmentTypesCompleted As GetAppointmentTypesCompletedEventHandler
        
        Public Event GetMissedAppointmentsCompleted As GetMissedAppointmentsCompletedEventHandler
        
        Public Event GetMissedAppointments1Completed As GetMissedAppointments1CompletedEventHandler
        
        Public Event GetParticipantAppointmentScheduleCompleted As GetParticipantAppointmentScheduleCompletedEventHandler
        
        Public Event GetNoshowAppointmentsCompleted As GetNoshowAppointmentsCompletedEventHandler
        
        Public Event GetClassAttendanceCompleted As GetClassAttendanceCompletedEventHandler
        
        ''' <summary>
        ''' The last event shown. Its handler type follows the same per-operation naming pattern as
        ''' the events above.
        ''' </summary>
        Public Event GetUpcomingAppointmentsCompleted As GetUpcomingAppointmentsCompletedEventHandler
    End Class
    
End Namespace
