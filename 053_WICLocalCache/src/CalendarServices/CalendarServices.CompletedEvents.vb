' Declares the completion events of a SOAP web-service client, one event per remote operation,
' each typed by its own completion delegate so that a subscriber gets the signature for that
' operation alone. The class derives from SoapHttpClientProtocol, which supplies the URL,
' credentials, timeout and HTTP transport for its calls. Because the class is Partial, these
' declarations merge at compile time with every other CalendarServices part in this namespace into
' one type. Option Strict Off lets the merged class use late binding and implicit narrowing
' conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalendarServices
    
    Partial Public Class CalendarServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Attach a handler with AddHandler and AddressOf, or with a WithEvents field and Handles.
        ''' An event is multicast: adding the same handler twice makes it run twice per raise until
        ''' RemoveHandler is called twice. In Visual Basic, RaiseEvent with no subscribers does
        ''' nothing, so an unsubscribed caller gets no notification rather than an error.
        ''' </summary>
        Public Event LoadUpcomingAppointmentsCompleted As LoadUpcomingAppointmentsCompletedEventHandler
        
        ''' <summary>
        ''' This plural event is separate from the singular GetClassEnrollmentCompleted below, so a
        ''' handler on one never receives the other's completions.
        ''' </summary>
        Public Event GetClassEnrollmentsCompleted As GetClassEnrollmentsCompletedEventHandler
        
        Public Event GetClassEnrollmentCompleted As GetClassEnrollmentCompletedEventHandler
        
        Public Event UpdateClassEnrollmentCompleted As UpdateClassEnrollmentCompletedEventHandler
        
        Public Event IsDatesFullyBookedCompleted As IsDatesFullyBookedCompletedEventHandler
        
        Public Event UpdateAppointmentsCompleted As UpdateAppointmentsCompletedEventHandler
        
        ''' <summary>
        ''' GetSchedules, GetSchedulesAll and GetSchedules1 are three unrelated events, each with
        ''' its own delegate type, so a handler must be wired to each one it should hear.
        ''' </summary>
        Public Event GetSchedulesCompleted As GetSchedulesCompletedEventHandler
        
        Public Event GetSchedulesAllCompleted As GetSchedulesAllCompletedEventHandler
        
        Public Event GetKeptVsMissedAppointmentListCompleted As GetKeptVsMissedAppointmentListCompletedEventHandler
        
        Public Event GetPrescreeningCommentsCompleted As GetPrescreeningCommentsCompletedEventHandler
        
        Public Event SaveClassEnrollmentCompleted As SaveClassEnrollmentCompletedEventHandler
        
        Public Event RescheduleGroupClassCompleted As RescheduleGroupClassCompletedEventHandler
        
        Public Event HasAppointmentsCompleted As HasAppointmentsCompletedEventHandler
        
        Public Event SaveDefaultDurationsCompleted As SaveDefaultDurationsCompletedEventHandler
        
        Public Event GetDefaultDurationsCompleted As GetDefaultDurationsCompletedEventHandler
        
        Public Event CopyClinicScheduleCompleted As CopyClinicScheduleCompletedEventHandler
        
        Public Event DefineResourceSchedulesCompleted As DefineResourceSchedulesCompletedEventHandler
        
        Public Event SaveResourceScheduleCompleted As SaveResourceScheduleCompletedEventHandler
        
        Public Event DeleteResourceScheduleCompleted As DeleteResourceScheduleCompletedEventHandler
        
        Public Event ClearResourceSchedulesCompleted As ClearResourceSchedulesCompletedEventHandler
        
        Public Event ClearGroupClassSchedulesCompleted As ClearGroupClassSchedulesCompletedEventHandler
        
        Public Event SaveBusinessHourCompleted As SaveBusinessHourCompletedEventHandler
        
        Public Event DeleteBusinessHourCompleted As DeleteBusinessHourCompletedEventHandler
        
        ''' <summary>
        ''' GetClassSchedules1Completed and GetClassSchedules2Completed are distinct events with
        ''' distinct delegate types, so a method written for one handler signature will not bind to
        ''' the other unless the two delegates happen to share parameters.
        ''' </summary>
        Public Event GetClassSchedules1Completed As GetClassSchedules1CompletedEventHandler
        
        Public Event SaveClassScheduleCompleted As SaveClassScheduleCompletedEventHandler
        
        Public Event DeleteClassScheduleCompleted As DeleteClassScheduleCompletedEventHandler
        
        ''' <summary>
        ''' The same numbering rule applies here: GetResourceSchedules1Completed and
        ''' GetResourceSchedules2Completed keep separate subscriber lists.
        ''' </summary>
        Public Event GetResourceSchedules1Completed As GetResourceSchedules1CompletedEventHandler
        
        Public Event GetResourceSchedules2Completed As GetResourceSchedules2CompletedEventHandler
        
        Public Event GetMasterCalendarListCompleted As GetMasterCalendarListCompletedEventHandler
        
        Public Event GetSchedules1Completed As GetSchedules1CompletedEventHandler
        
        Public Event DefineBusinessHoursCompleted As DefineBusinessHoursCompletedEventHandler
        
        Public Event SaveAppointmentTypeCompleted As SaveAppointmentTypeCompletedEventHandler
        
        Public Event DeleteAppointmentTypeCompleted As DeleteAppointmentTypeCompletedEventHandler
        
        Public Event SaveAppointmentResourceCompleted As SaveAppointmentResourceCompletedEventHandler
        
        Public Event DeleteAppointmentResourceCompleted As DeleteAppointmentResourceCompletedEventHandler
        
        Public Event SaveHolidayCompleted As SaveHolidayCompletedEventHandler
        
        Public Event DeleteHolidayCompleted As DeleteHolidayCompletedEventHandler
        
        Public Event SaveBusinessDaysCompleted As SaveBusinessDaysCompletedEventHandler
        
        ''' <summary>
        ''' Save and Clear for business days are reported through separate events, so code that must
        ''' react to either has to subscribe to both.
        ''' </summary>
        Public Event ClearBusinessDaysCompleted As ClearBusinessDaysCompletedEventHandler
        
        Public Event SaveBusinessDayCompleted As SaveBusinessDayCompletedEventHandler
        
        Public Event GetBusinessDayCompleted As GetBusinessDayCompletedEventHandler
        
        Public Event GetClassSchedules2Completed As GetClassSchedules2CompletedEventHandler
        
        Public Event ReplicateResourcesCompleted As ReplicateResourcesCompletedEventHandler
        
        Public Event DefineGroupClassScheduleCompleted As DefineGroupClassScheduleCompletedEventHandler
        
        Public Event ReplicateBusinessDayCompleted As ReplicateBusinessDayCompletedEventHandler
        
        Public Event GetClinicDetailCalendarListCompleted As GetClinicDetailCalendarListCompletedEventHandler
        
        Public Event GetGroupClassCalendarListCompleted As GetGroupClassCalendarListCompletedEventHandler
        
        Public Event SaveAppointmentCompleted As SaveAppointmentCompletedEventHandler
        
        Public Event DeleteAppointmentCompleted As DeleteAppointmentCompletedEventHandler
        
        ''' <summary>
        ''' The last declared event follows the same pattern as every other event above it: it is a
        ''' subscription point whose delegate type fixes what its handlers receive.
        ''' </summary>
        Public Event GetAppointmentCompleted As GetAppointmentCompletedEventHandler
        
    End Class
    
End Namespace
