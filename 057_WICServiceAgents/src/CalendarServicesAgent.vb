' Routes calendar reads and writes (appointments, group classes and enrollments, schedules,
' business days and hours, holidays, resources, default durations) to one of two back ends, picked
' per call by the IsOnLine check. When online, each call goes to the CalendarServices web methods
' on ServiceInstance. Reads get an XML string back, which the Translator turns into a WIC.Calendar
' object; writes that take whole objects serialize them to XML first. When offline, the same
' arguments go to a new WIC.Calendar.CalendarManager, whose return value is handed back as it is.
' The class keeps no state between calls, so the route can change from one call to the next, and
' exceptions from either route are rethrown to the caller.
#Region "Namespace Imports"

Imports WIC.Calendar
Imports WIC.Common
Imports System.Web.Services

#End Region

''' <summary>
''' The agent has no fields of its own: each method works only from its arguments, the IsOnLine flag
''' and ServiceInstance, and it re-checks IsOnLine on entry, so one instance can serve both back
''' ends over its lifetime.
''' </summary>
Public Class CalendarServicesAgent : Inherits ServiceAgentBase

    ''' <summary>
    ''' Declared Friend, so only code in the same assembly can create an agent; the empty body
    ''' leaves any setup to the parameterless ServiceAgentBase constructor.
    ''' </summary>
    Friend Sub New()
    End Sub
    ''' <summary>
    ''' apptId arrives as a Decimal, and the two routes treat it differently: the web method gets
    ''' the Decimal as it is, while the local manager gets it narrowed to Int32 below.
    ''' </summary>
    Public Sub MarkApptKept(ByVal apptId As Decimal, ByVal toggleOffsite As Boolean)
        Dim oCalendarMgr As New WIC.Calendar.CalendarManager()

        If Me.IsOnLine Then
            Try
                ' toggleOffsite is passed through untouched, so whatever the flag means is decided
                ' by the web method, not here.
                Me.ServiceInstance.CalendarServices().MarkApptKept(apptId, toggleOffsite)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                With oCalendarMgr
                    ' Convert.ToInt32 on a Decimal rounds to the nearest integer with ties going
                    ' to the even one, so 41.5 becomes 42 and 42.5 also becomes 42; a value
                    ' outside the Int32 range raises OverflowException, which the Catch below
                    ' rethrows.
                    .MarkApptKept(Convert.ToInt32(apptId), toggleOffsite)
                End With
            Catch ex As Exception
                Throw ex
            Finally
                ' Runs on success and on failure alike; it only drops the local reference to the
                ' manager and does not dispose of anything.
                oCalendarMgr = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Identifies the member by the StateWicID string rather than by an appointment id; which
    ''' appointments count as kept is decided entirely by the web method or the manager.
    ''' </summary>
    Public Sub MarkAppointmentKeptForMemberDuringCheckIssuance(ByVal StateWicID As String)
        If IsOnLine Then
            Try
                ServiceInstance.CalendarServices().MarkAppointmentKeptForMemberDuringCheckIssuance(StateWicID)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' In this method the manager is created only inside the offline branch, so the online
            ' route never builds one.
            Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
            Try
                oCalendarMgr.MarkAppointmentKeptForMemberDuringCheckIssuance(StateWicID)
            Catch ex As Exception
                Throw ex
            Finally
                oCalendarMgr = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The same Integer enrollmentId goes to both routes with no conversion, unlike the Decimal
    ''' appointment ids above.
    ''' </summary>
    Public Sub MarkClassEnrollmentKept(ByVal enrollmentId As Integer)
        Dim oCalendarMgr As New WIC.Calendar.CalendarManager()

        If Me.IsOnLine Then
            Try
                ' The web method is named MarkEnrollmentKept while the manager method is
                ' MarkClassEnrollmentKept; a rename on one side has to be matched here by hand,
                ' because the two names are not linked.
                Me.ServiceInstance.CalendarServices().MarkEnrollmentKept(enrollmentId)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                With oCalendarMgr
                    .MarkClassEnrollmentKept(enrollmentId)
                End With
            Catch ex As Exception
                Throw ex
            Finally
                oCalendarMgr = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same Decimal-to-Int32 split as MarkApptKept: online keeps the exact Decimal,
    ''' offline rounds it, so 7.5 reaches the manager as 8 and 8.5 also as 8.
    ''' </summary>
    Public Sub MarkApptAsUnKept(ByVal apptId As Decimal)
        Dim oCalendarMgr As New WIC.Calendar.CalendarManager()

        If Me.IsOnLine Then
            Try
                Me.ServiceInstance.CalendarServices().MarkApptAsUnKept(apptId)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                ' A rounding or overflow failure in Convert.ToInt32 happens inside this Try, so it
                ' reaches the caller through the same rethrow as a manager error.
                oCalendarMgr.MarkApptAsUnKept(Convert.ToInt32(apptId))
            Catch ex As Exception
                Throw ex
            Finally
                oCalendarMgr = Nothing
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The result object is built before branching so that the online route still returns an empty
    ''' BusinessDays, not Nothing, when the service sends back an empty string.
    ''' </summary>
    Public Function GetBusinessDays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.BusinessDays
        Dim oBusinessDays As New WIC.Calendar.BusinessDays()

        Try
            If Me.IsOnLine Then
                Dim serializedBusinessDays As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' The web method returns serialized XML rather than an object, so the result has
                ' to be parsed before the caller can use it.
                serializedBusinessDays = Me.ServiceInstance.CalendarServices().GetBusinessDays(agencyId, clinicId, startDate, endDate)
                ' Only a non-empty reply is parsed; a zero-length string skips the Translator and
                ' leaves the pre-built, empty collection as the result.
                If (serializedBusinessDays.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        ' ReadXMLResponse fills the object passed as its second argument instead
                        ' of returning a new one, which is why oBusinessDays has to exist before
                        ' this call.
                        .ReadXMLResponse(serializedBusinessDays, oBusinessDays, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' Offline, the manager's return value replaces the pre-built instance, so
                    ' whatever the manager returns, Nothing included, goes straight back to the
                    ' caller.
                    oBusinessDays = .GetBusinessDays(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oBusinessDays
    End Function


    ''' <summary>
    ''' Takes the same agency, clinic and date-window arguments as GetBusinessDays and follows the
    ''' same pattern: XML from the web method parsed into a pre-built BusinessHours, or the
    ''' manager's object returned directly. The window is forwarded without checking that startDate
    ''' comes before endDate.
    ''' </summary>
    Public Function GetBusinessHours(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.BusinessHours
        Dim oBusinessHoursCollection As New WIC.Calendar.BusinessHours()

        Try
            If Me.IsOnLine Then
                Dim serializedBusinessHours As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedBusinessHours = Me.ServiceInstance.CalendarServices().GetBusinessHours(agencyId, clinicId, startDate, endDate)
                If (serializedBusinessHours.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        ' A zero-length reply never gets here, so an empty XML document and an
                        ' empty string give different paths, but both leave a collection for the
                        ' caller.
                        .ReadXMLResponse(serializedBusinessHours, oBusinessHoursCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    oBusinessHoursCollection = .GetBusinessHours(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oBusinessHoursCollection
    End Function

    ''' <summary>
    ''' Holidays for one agency and clinic over a date range; the returned collection is never
    ''' Nothing on the online route, because it is created here and only filled by the Translator.
    ''' </summary>
    Public Function GetHolidays(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.Holidays
        Dim oHolidaysCollection As New WIC.Calendar.Holidays()

        Try
            If Me.IsOnLine Then
                Dim serializedHolidays As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedHolidays = Me.ServiceInstance.CalendarServices().GetHolidays(agencyId, clinicId, startDate, endDate)
                If (serializedHolidays.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedHolidays, oHolidaysCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' The offline result is whatever CalendarManager.GetHolidays produces for the
                    ' same four arguments, with no further filtering in this class.
                    oHolidaysCollection = .GetHolidays(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oHolidaysCollection
    End Function

    ''' <summary>
    ''' Schedule master records over a date range, read through the same online-parse or
    ''' offline-direct split as the other range readers in this class.
    ''' </summary>
    Public Function GetScheduleMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.ScheduleMasters
        Dim oScheduleMastersCollection As New WIC.Calendar.ScheduleMasters()

        Try
            If Me.IsOnLine Then
                Dim serializedScheduleMasters As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedScheduleMasters = Me.ServiceInstance.CalendarServices().GetScheduleMasters(agencyId, clinicId, startDate, endDate)
                If (serializedScheduleMasters.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedScheduleMasters, oScheduleMastersCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' The pre-built collection created at the top is thrown away here and replaced
                    ' by the manager's result.
                    oScheduleMastersCollection = .GetScheduleMasters(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oScheduleMastersCollection
    End Function

    ''' <summary>
    ''' Unlike the range readers above, this takes a household and a single classDate.
    ''' ClassScheduleListItems is written unqualified and resolves through the Imports WIC.Calendar
    ''' line.
    ''' </summary>
    Public Function GetClassSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal classDate As Date) As ClassScheduleListItems
        Dim oClassScheduleCollection As New ClassScheduleListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedClassScheduleCollection As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' householdId is forwarded as a string together with the agency and clinic, so any
                ' narrowing to one household's classes happens at the service or manager.
                serializedClassScheduleCollection = Me.ServiceInstance.CalendarServices().GetClassSchedules(agencyId, clinicId, householdId, classDate)
                If (serializedClassScheduleCollection.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedClassScheduleCollection, oClassScheduleCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    oClassScheduleCollection = .GetClassSchedules(agencyId, clinicId, householdId, classDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oClassScheduleCollection
    End Function


    ''' <summary>
    ''' The lower-case name still matches callers that write GetAppointmentMasters, because Visual
    ''' Basic names are case-insensitive; the web method and the manager method both use the
    ''' capitalised spelling.
    ''' </summary>
    Public Function getAppointmentMasters(ByVal agencyId As String, ByVal clinicId As String, ByVal householdId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.AppointmentMasters
        Dim oAppointmentCollection As New WIC.Calendar.AppointmentMasters()
        Dim oLocalReferenceData As New WIC.LocalCache.LocalReferenceData()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointmentCollection As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' Passes both the household and a start/end window, so the service receives five
                ' filters in this exact order: agency, clinic, household, start, end.
                serializedAppointmentCollection = Me.ServiceInstance.CalendarServices().GetAppointmentMasters(agencyId, clinicId, householdId, startDate, endDate)
                If (serializedAppointmentCollection.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointmentCollection, oAppointmentCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    oAppointmentCollection = .GetAppointmentMasters(agencyId, clinicId, householdId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oAppointmentCollection
    End Function


    ''' <summary>
    ''' Resource schedules over a date range; the returned ResourceSchedules is either the parsed
    ''' reply or the manager's own object.
    ''' </summary>
    Public Function GetResourceSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.ResourceSchedules
        Dim oResourceScheduleCollection As New WIC.Calendar.ResourceSchedules()

        Try
            If Me.IsOnLine Then
                Dim serializedResourceSchedules As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedResourceSchedules = Me.ServiceInstance.CalendarServices().GetResourceSchedules(agencyId, clinicId, startDate, endDate)
                If (serializedResourceSchedules.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedResourceSchedules, oResourceScheduleCollection, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' Offline, the manager's collection is returned as is; no copy is made in this
                    ' method.
                    oResourceScheduleCollection = .GetResourceSchedules(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oResourceScheduleCollection
    End Function

    ''' <summary>
    ''' Produces the same ScheduleListItems type as GetSchedules and GetSchedulesAll, but is
    ''' filtered by agency, clinic and a date window rather than by household or resource.
    ''' </summary>
    Public Function GetScheduleListItems(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.ScheduleListItems
        Dim scheduleList As New WIC.Calendar.ScheduleListItems()
        Dim oFilters As New DRALENIA.BPDS.DataAccess.Filters()
        Try
            If Me.IsOnLine Then
                Dim serializedSchedulesList As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedSchedulesList = Me.ServiceInstance.CalendarServices().GetScheduleListItems(agencyId, clinicId, startDate, endDate)
                If (serializedSchedulesList.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        ' An empty reply returns the freshly constructed scheduleList, so callers
                        ' can enumerate the result without a Nothing check on the online route.
                        .ReadXMLResponse(serializedSchedulesList, scheduleList, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    scheduleList = .GetScheduleListItems(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return scheduleList

    End Function


    ''' <summary>
    ''' Appointment lookup data for an agency, clinic and date window, with the same online parse or
    ''' offline return.
    ''' </summary>
    Public Function GetAppointmentLookup(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.AppointmentLookup
        Dim appointmentLookup As New WIC.Calendar.AppointmentLookup()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointmentLookup As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointmentLookup = Me.ServiceInstance.CalendarServices().GetAppointmentLookup(agencyId, clinicId, startDate, endDate)
                If (serializedAppointmentLookup.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointmentLookup, appointmentLookup, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointmentLookup = .GetAppointmentLookup(agencyId, clinicId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointmentLookup

    End Function

    ''' <summary>
    ''' Needs only agencyId, so resources are scoped to an agency here, not to a clinic or a date.
    ''' </summary>
    Public Function GetAppointmentResources(ByVal agencyId As String) As WIC.Calendar.AppointmentResources
        Dim appointmentResources As New WIC.Calendar.AppointmentResources()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointmentResources As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointmentResources = Me.ServiceInstance.CalendarServices().GetAppointmentResources(agencyId)
                If (serializedAppointmentResources.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointmentResources, appointmentResources, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' The manager's AppointmentResources replaces the empty instance created at
                    ' the top.
                    appointmentResources = .GetAppointmentResources(agencyId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointmentResources

    End Function


    ''' <summary>
    ''' Appointment types for one agency. The XML holder is declared before the Try, but it is
    ''' assigned and read only in the online branch.
    ''' </summary>
    Public Function GetAppointmentTypes(ByVal agencyId As String) As WIC.Calendar.AppointmentTypes
        Dim appointmentTypes As New WIC.Calendar.AppointmentTypes()
        Dim serializedAppointmentTypes As String
        Try
            If Me.IsOnLine Then
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointmentTypes = Me.ServiceInstance.CalendarServices().GetAppointmentTypes(agencyId)
                If (serializedAppointmentTypes.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointmentTypes, appointmentTypes, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' Offline, the types come from CalendarManager.GetAppointmentTypes for the
                    ' same agencyId.
                    appointmentTypes = .GetAppointmentTypes(agencyId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointmentTypes

    End Function

    ''' <summary>
    ''' Keyed by household and state WIC id with no date range, so the span of the schedule is left
    ''' to the service or manager.
    ''' </summary>
    Public Function GetParticipantAppointmentSchedule(ByVal householdId As String, ByVal stateWicid As String) As WIC.Calendar.ParticipantScheduleListItems
        Dim responseItems As New WIC.Calendar.ParticipantScheduleListItems()

        Try
            If Me.IsOnLine Then
                Dim responseItemsSerialized As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                responseItemsSerialized = Me.ServiceInstance.CalendarServices().GetParticipantAppointmentSchedule(householdId, stateWicid)
                If (responseItemsSerialized.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(responseItemsSerialized, responseItems, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    responseItems = .GetParticipantAppointmentSchedule(householdId, stateWicid)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return responseItems
    End Function


    ''' <summary>
    ''' The end date comes before the start date in this signature, and the order is kept on both
    ''' routes, so a caller that passes (start, end) sends a reversed window. clinicIds is one
    ''' string that is forwarded unparsed.
    ''' </summary>
    Public Function GetNoshowAppointments(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String) As WIC.Calendar.NoShowAppointmentListItems
        Dim appointments As New NoShowAppointmentListItems()
        ' The Translator is created before branching, so it exists on the offline route too, where
        ' it is not used.
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If Me.IsOnLine Then
                Dim serializedResponse As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' The arguments go in the same order as the signature (agency, end, start,
                ' clinics), and the web method has to expect that order.
                serializedResponse = Me.ServiceInstance.CalendarServices().GetNoshowAppointments(agencyId, endDate, startDate, clinicIds)
                If (serializedResponse.Length > 0) Then
                    With translator
                        .ReadXMLResponse(serializedResponse, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointments = .GetNoshowAppointments(agencyId, endDate, startDate, clinicIds)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function
    ''' <summary>
    ''' Class attendance for an agency over a date range with no clinic filter; an empty online
    ''' reply yields an empty ClassAttendanceListItems.
    ''' </summary>
    Public Function GetClassAttendance(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As WIC.Calendar.ClassAttendanceListItems
        Dim attendanceReportItems As New WIC.Calendar.ClassAttendanceListItems()

        Try
            If Me.IsOnLine Then
                Dim attendanceReportItemsSerialized As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                attendanceReportItemsSerialized = Me.ServiceInstance.CalendarServices().GetClassAttendance(agencyId, startDate, endDate)

                If (attendanceReportItemsSerialized.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(attendanceReportItemsSerialized, attendanceReportItems, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    attendanceReportItems = .GetClassAttendance(agencyId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return attendanceReportItems
    End Function

#Region "Upcoming Appointments"
    ''' <summary>
    ''' The seven-argument overload of GetMissedAppointments: sortAscending and includeClasses are
    ''' forwarded on both routes, so the ordering of the result and whether classes are included are
    ''' decided downstream.
    ''' </summary>
    Public Function GetMissedAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategory As String, ByVal sortAscending As Boolean, ByVal includeClasses As Boolean) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' ServiceInstance() with empty parentheses calls the same member as
                ' ServiceInstance elsewhere; Visual Basic allows the empty argument list.
                serializedAppointments = Me.ServiceInstance().CalendarServices().GetMissedAppointments(agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointments = .GetMissedAppointments(agencyId, clinicId, startDate, endDate, wicCategory, sortAscending, includeClasses)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function
    ''' <summary>
    ''' The three-argument overload takes appointmentDate as a String and a household id; overload
    ''' resolution picks this one by argument count, so GetMissedAppointments(dateText, hh, True)
    ''' lands here.
    ''' </summary>
    Public Function GetMissedAppointments(ByVal appointmentDate As String, ByVal householdID As String, ByVal includeClasses As Boolean) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' The date string is forwarded without parsing, so its format has to be one the
                ' web method or the manager accepts.
                serializedAppointments = Me.ServiceInstance().CalendarServices().GetMissedAppointments(appointmentDate, householdID, includeClasses)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim CalendarMgr As New WIC.Calendar.CalendarManager()
                With CalendarMgr
                    appointments = .GetMissedAppointments(appointmentDate, householdID, includeClasses)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function

    ''' <summary>
    ''' resourceId and isHighRisk are forwarded online to a single web method, while the offline
    ''' route chooses between two manager methods.
    ''' </summary>
    Public Function GetUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        Try
            If Me.IsOnLine Then
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointments = Me.ServiceInstance.CalendarServices().GetUpcomingAppointments(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    'Return upcoming appointments
                    If (isHighRisk) Then
                        ' When isHighRisk is True the high-risk manager method is used and still
                        ' receives isHighRisk = True; when it is False, GetUpcomingAppointments
                        ' gets the same six arguments. For example, (agency, "1,2", d1, d2, 5,
                        ' True) goes to GetUpcomingHighRiskAppointments.
                        appointments = .GetUpcomingHighRiskAppointments(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk)
                    Else
                        appointments = .GetUpcomingAppointments(agencyId, clinicIds, startDate, endDate, resourceId, isHighRisk)
                    End If
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments

    End Function

#End Region


#Region "Class Schedule"

    ''' <summary>
    ''' Lists the enrollments in one class schedule, identified by classScheduleId; compare
    ''' GetClassEnrollment, which returns a single enrollment by its own id.
    ''' </summary>
    Public Function GetClassEnrollments(ByVal classScheduleId As Integer) As WIC.Calendar.ClassEnrollmentListItems
        Dim enrollments As New WIC.Calendar.ClassEnrollmentListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedEnrollments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedEnrollments = Me.ServiceInstance.CalendarServices().GetClassEnrollments(classScheduleId)

                If (serializedEnrollments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedEnrollments, enrollments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    ' The manager's result is returned without being copied.
                    enrollments = .GetClassEnrollments(classScheduleId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return enrollments
    End Function

#End Region

#Region "Class Enrollment"
    ''' <summary>
    ''' A single ClassEnrollment by id. An empty online reply returns a new, unpopulated
    ''' ClassEnrollment rather than Nothing, so callers have to tell "not found" from the object's
    ''' contents.
    ''' </summary>
    Public Function GetClassEnrollment(ByVal ClassEnrollmentID As Integer) As WIC.Calendar.ClassEnrollment
        Dim oClassEnrollment As New WIC.Calendar.ClassEnrollment()

        Try
            If Me.IsOnLine Then
                Dim serializedClassEnrollment As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedClassEnrollment = Me.ServiceInstance.CalendarServices().GetClassEnrollment(ClassEnrollmentID)

                If (serializedClassEnrollment.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedClassEnrollment, oClassEnrollment, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    oClassEnrollment = .GetClassEnrollment(ClassEnrollmentID)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return oClassEnrollment
    End Function
#End Region
    ''' <summary>
    ''' Follow-up fields for a class enrollment, located by class schedule and household rather than
    ''' by enrollment id; the Boolean comes straight back from whichever route ran, with no XML
    ''' step.
    ''' </summary>
    Public Function UpdateClassEnrollment(ByVal ClassScheduleID As Integer, ByVal Householdid As String, ByVal FollowupCompleted As Boolean, _
    ByVal FollowupDate As Date, ByVal FollowupComments As String, ByVal IsMissedNoticeProduced As Boolean) As Boolean
        Dim success As Boolean
        Try
            If Me.IsOnLine Then
                success = Me.ServiceInstance.CalendarServices().UpdateClassEnrollment(ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    success = .UpdateClassEnrollment(ClassScheduleID, Householdid, FollowupCompleted, FollowupDate, FollowupComments, IsMissedNoticeProduced)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return success
    End Function
    ''' <summary>
    ''' Returns a DataSet, not a Boolean, taken from either route without translation, so the caller
    ''' reads the filled dates and times from its tables.
    ''' </summary>
    Public Function IsDatesFullyBooked(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startDate As System.DateTime, ByVal endDate As System.DateTime) As System.Data.DataSet
        Dim filledDatesAndTimes As System.Data.DataSet
        Try
            If Me.IsOnLine Then
                filledDatesAndTimes = Me.ServiceInstance.CalendarServices().IsDatesFullyBooked(agencyId, serviceSiteId, startDate, endDate)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    filledDatesAndTimes = .IsDatesFullyBooked(agencyId, serviceSiteId, startDate, endDate)
                End With
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
        ' filledDatesAndTimes is assigned only inside the Try, and any failure is rethrown, so
        ' this Return is reached only after one of the two assignments has run.
        Return filledDatesAndTimes
    End Function
    ''' <summary>
    ''' Finds the appointments by appointmentDate and householdID rather than by appointment id,
    ''' then forwards the follow-up values; the Boolean result is passed back as is.
    ''' </summary>
    Public Function UpdateAppointments(ByVal appointmentDate As Date, ByVal householdID As String, ByVal IsFollowUpComplete As Boolean, ByVal FollowUpDate As Date, ByVal FollowUpComments As String, ByVal WasMissedNoticeProduced As Boolean) As Boolean
        Dim success As Boolean
        Try
            If Me.IsOnLine Then
                success = Me.ServiceInstance.CalendarServices().UpdateAppointments(appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced)
            Else
                Dim CalendarMgr As New WIC.Calendar.CalendarManager()
                With CalendarMgr
                    success = .UpdateAppointments(appointmentDate, householdID, IsFollowUpComplete, FollowUpDate, FollowUpComments, WasMissedNoticeProduced)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return success
    End Function

    ''' <summary>
    ''' The five-argument GetSchedules filters by agency, clinic, one scheduleDate, household and an
    ''' Integer resourceId; the ArrayList overload further down is a different query with a
    ''' different return type.
    ''' </summary>
    Public Function GetSchedules(ByVal agencyId As String, ByVal clinicId As String, ByVal scheduleDate As Date, ByVal householdId As String, ByVal resourceId As Integer) As WIC.Calendar.ScheduleListItems
        Dim schedules As New WIC.Calendar.ScheduleListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedSchedules As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' The arguments are forwarded positionally, so the web method's parameter order
                ' has to match agency, clinic, date, household, resource.
                serializedSchedules = Me.ServiceInstance.CalendarServices().GetSchedules(agencyId, clinicId, scheduleDate, householdId, resourceId)

                If (serializedSchedules.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedSchedules, schedules, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim CalendarMgr As New WIC.Calendar.CalendarManager()
                With CalendarMgr
                    schedules = .GetSchedules(agencyId, clinicId, scheduleDate, householdId, resourceId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return schedules
    End Function
    ''' <summary>
    ''' Household schedules with no date or clinic filter; the online reply is parsed into a
    ''' ScheduleListItems just like GetSchedules.
    ''' </summary>
    Public Function GetSchedulesAll(ByVal householdId As String) As WIC.Calendar.ScheduleListItems
        Dim schedules As New WIC.Calendar.ScheduleListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedSchedules As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedSchedules = Me.ServiceInstance.CalendarServices().GetSchedulesAll(householdId)

                If (serializedSchedules.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedSchedules, schedules, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim CalendarMgr As New WIC.Calendar.CalendarManager()
                With CalendarMgr
                    ' Offline, CalendarManager.GetSchedulesAll decides what "all" covers for this
                    ' household.
                    schedules = .GetSchedulesAll(householdId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return schedules
    End Function

    ''' <summary>
    ''' The parameter order here is endDate, startDate, clinicIds, agencyId, with the agency last,
    ''' unlike most methods in this class; both routes receive that same order.
    ''' </summary>
    Public Function GetKeptVsMissedAppointmentList(ByVal endDate As Date, ByVal startDate As Date, ByVal clinicIds As String, ByVal agencyId As String) As WIC.Calendar.KeptVsMissedAppointmentsListItems
        Dim appointments As New WIC.Calendar.KeptVsMissedAppointmentsListItems()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If Me.IsOnLine Then
                Dim serializedResponse As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' The reply is parsed by the Translator created before branching and is left as an
                ' empty collection when the string is empty.
                serializedResponse = Me.ServiceInstance.CalendarServices().GetKeptVsMissedAppointmentList(endDate, startDate, clinicIds, agencyId)
                If (serializedResponse.Length > 0) Then
                    With translator
                        .ReadXMLResponse(serializedResponse, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointments = .GetKeptVsMissedAppointmentList(endDate, startDate, clinicIds, agencyId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function

    ''' <summary>
    ''' Returns the prescreening comment entered on the Prescreening screen
    ''' Calender Maint #1468
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPrescreeningComments(ByVal stateWicId As String) As String
        ' Both branches return from inside the Try, so the comment text is handed back directly as
        ' a String with no deserialization.
        Try
            If Me.IsOnLine Then
                Return ServiceInstance.CalendarServices().GetPrescreeningComments(stateWicId)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    Return .GetPrescreeningComments(stateWicId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' This Sub overload of SaveClassEnrollment takes scalar fields and returns nothing; the
    ''' Function overload further down takes a whole ClassEnrollment object and returns the saved
    ''' one.
    ''' </summary>
    Public Sub SaveClassEnrollment(ByVal classScheduleId As Integer, ByVal stateWicId As String, ByVal householdId As String, ByVal isQueued As Boolean, ByVal typeId As Integer)
        If Me.IsOnLine = True Then
            Try
                Me.ServiceInstance.CalendarServices().SaveClassEnrollment(classScheduleId, stateWicId, householdId, isQueued, typeId)
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                oCalendarMgr.SaveClassEnrollment(classScheduleId, stateWicId, householdId, isQueued, typeId)
                ' The reference is cleared only when the save succeeds; on an exception, control
                ' jumps to the Catch and the local simply goes out of scope.
                oCalendarMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Moves an enrollment from origClassScheduleId to newClassScheduleId; the six arguments go to
    ''' both routes in the same order, and isQueued is passed through as is.
    ''' </summary>
    Public Sub RescheduleGroupClass(ByVal origClassScheduleId As Integer, ByVal newClassScheduleId As Integer, ByVal stateWicId As String, ByVal enrollmentId As Integer, ByVal householdId As String, ByVal isQueued As Boolean)
        If Me.IsOnLine = True Then
            Try
                Me.ServiceInstance.CalendarServices().RescheduleGroupClass(origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued)
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                oCalendarMgr.RescheduleGroupClass(origClassScheduleId, newClassScheduleId, stateWicId, enrollmentId, householdId, isQueued)
                oCalendarMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Both branches return from inside the Try; offline, the Finally block runs after the Boolean
    ''' has been computed, so clearing oCalendarMgr cannot change the result.
    ''' </summary>
    Public Function HasAppointments(ByVal appointmentId As Integer, ByVal appointmentResourceId As Integer) As Boolean
        If Me.IsOnLine Then
            Try
                Return Me.ServiceInstance.CalendarServices().HasAppointments(appointmentId, appointmentResourceId)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
            Try
                Return oCalendarMgr.HasAppointments(appointmentId, appointmentResourceId)
            Catch ex As Exception
                Throw ex
            Finally
                oCalendarMgr = Nothing
            End Try
        End If
    End Function

    ''' <summary>
    ''' Saves the agency's default durations. Online, the object is serialized, sent, and the reply
    ''' is read back into the same defaultDurations variable, which is what the method returns.
    ''' </summary>
    Public Function SaveDefaultDurations(ByVal defaultDurations As WIC.Calendar.DefaultDurations) As WIC.Calendar.DefaultDurations
        Dim serializedDefaultDurations As String = String.Empty
        Dim savedDefaultDurations As New WIC.Calendar.DefaultDurations()

        If Me.IsOnLine Then
            Try
                Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator
                ' toXML writes the XML into the string passed as its second argument; the variable
                ' starts as String.Empty and holds the request text after this call.
                Call DRALENIATranslator.toXML(defaultDurations, serializedDefaultDurations)
                ' The same variable is reused, so from here on it holds the service's reply rather
                ' than the request that was sent.
                serializedDefaultDurations = Me.ServiceInstance.CalendarServices().SaveDefaultDurations(serializedDefaultDurations)
                ' The reply populates defaultDurations, so online the caller gets back values as
                ' the service saved them, not necessarily what it sent.
                Call DRALENIATranslator.fromXML(serializedDefaultDurations, defaultDurations)
                DRALENIATranslator = Nothing
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                ' Offline, the manager's return value replaces the defaultDurations reference and
                ' becomes the result.
                defaultDurations = oCalendarMgr.SaveDefaultDurations(defaultDurations)
                oCalendarMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return defaultDurations
    End Function

    ''' <summary>
    ''' Default durations for one agency; an empty online reply returns a new, empty
    ''' DefaultDurations.
    ''' </summary>
    Public Function GetDefaultDurations(ByVal agencyId As String) As WIC.Calendar.DefaultDurations
        Dim defaultDurations As New WIC.Calendar.DefaultDurations()

        Try
            If Me.IsOnLine Then
                Dim serializedDefaultDurations As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedDefaultDurations = Me.ServiceInstance.CalendarServices().GetDefaultDurations(agencyId)
                If (serializedDefaultDurations.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedDefaultDurations, defaultDurations, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    defaultDurations = .GetDefaultDurations(agencyId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return defaultDurations
    End Function

    ''' <summary>
    ''' Online, the reply is parsed into savedCustomClassSchedule, a separate instance from the
    ''' classSchedule argument, and that new object is returned; offline, the manager's return is
    ''' used.
    ''' </summary>
    Public Function SaveClassSchedule(ByVal classSchedule As ClassSchedule) As ClassSchedule
        Dim serializedCustomClassSchedule As String = String.Empty
        Dim savedCustomClassSchedule As New ClassSchedule()

        Try
            If Me.IsOnLine Then
                Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator
                Call DRALENIATranslator.toXML(classSchedule, serializedCustomClassSchedule)
                ' The request XML in serializedCustomClassSchedule is overwritten by the response
                ' XML before parsing.
                serializedCustomClassSchedule = Me.ServiceInstance.CalendarServices().SaveClassSchedule(serializedCustomClassSchedule)
                Call DRALENIATranslator.fromXML(serializedCustomClassSchedule, savedCustomClassSchedule)
                DRALENIATranslator = Nothing
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                savedCustomClassSchedule = oCalendarMgr.SaveClassSchedule(classSchedule)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try

        Return savedCustomClassSchedule

    End Function
    ''' <summary>
    ''' Takes an Appointment but returns an AppointmentListItem, so the result has the list-item
    ''' shape, whether it comes from the service reply or from the manager.
    ''' </summary>
    Public Function SaveAppointment(ByVal appointment As WIC.Calendar.Appointment) As WIC.Calendar.AppointmentListItem
        Dim serializedAppointment As String = String.Empty
        Dim savedAppointment As New WIC.Calendar.AppointmentListItem()

        Try
            If IsOnLine Then
                Dim draleniaTranslator As New DRALENIA.BPDS.DataAccess.Translator()
                draleniaTranslator.toXML(appointment, serializedAppointment)
                ' The service receives the appointment as XML and sends back the saved list item
                ' as XML, which fromXML then loads into savedAppointment.
                serializedAppointment = Me.ServiceInstance.CalendarServices().SaveAppointment(serializedAppointment)
                draleniaTranslator.fromXML(serializedAppointment, savedAppointment)
                draleniaTranslator = Nothing
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                savedAppointment = oCalendarMgr.SaveAppointment(appointment)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return savedAppointment
    End Function
    ''' <summary>
    ''' Saves a resource. Online, the reply is parsed back into the appointmentResource argument,
    ''' which is also what this method returns.
    ''' </summary>
    Public Function SaveAppointmentResource(ByVal appointmentResource As WIC.Calendar.AppointmentResource) As WIC.Calendar.AppointmentResource
        Dim serializedAppointmentResource As String = String.Empty
        Dim savedAppointmentResource As New WIC.Calendar.AppointmentResource()
        Dim DRALENIATranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            If Me.IsOnLine Then
                Dim requestXml As String
                Dim responseXml As String
                requestXml = ""
                responseXml = ""
                'call with soap
                DRALENIATranslator = New DRALENIA.BPDS.DataAccess.Translator

                DRALENIATranslator.toXML(appointmentResource, requestXml)
                ' requestXml holds the serialized argument produced by toXML; the reply is held
                ' separately in responseXml.
                responseXml = Me.ServiceInstance.CalendarServices().SaveAppointmentResource(requestXml)
                If responseXml <> "" Then 'added to avoid the un handled exception when the saving is failed
                    ' With an empty reply this call is skipped, and appointmentResource is
                    ' returned exactly as the caller passed it in.
                    Call DRALENIATranslator.fromXML(responseXml, appointmentResource)
                End If
                DRALENIATranslator = Nothing
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                savedAppointmentResource = oCalendarMgr.SaveAppointmentResource(appointmentResource)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointmentResource
    End Function

    ''' <summary>
    ''' Online, the whole class schedule is serialized and sent rather than just its id, so the
    ''' service receives every field of the object.
    ''' </summary>
    Public Sub DeleteClassSchedule(ByVal classSchedule As ClassSchedule)
        Dim serializedClassSchedule As String = String.Empty

        Try
            If Me.IsOnLine Then
                Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator
                Call DRALENIATranslator.toXML(classSchedule, serializedClassSchedule)
                Call Me.ServiceInstance.CalendarServices().DeleteClassSchedule(serializedClassSchedule)
                DRALENIATranslator = Nothing
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                ' Offline, the object itself goes to the manager, with no XML step.
                oCalendarMgr.DeleteClassSchedule(classSchedule)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' type is a ScheduleTypeEnum value that tells the receiver what kind of entry id refers to;
    ''' both go to either route unchanged.
    ''' </summary>
    Public Sub DeleteAppointment(ByVal type As WIC.Calendar.ScheduleTypeEnum, ByVal id As Integer)
        Try
            If Me.IsOnLine Then
                Call Me.ServiceInstance.CalendarServices().DeleteAppointment(type, id)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                oCalendarMgr.DeleteAppointment(type, id)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' A single Appointment by id. An empty online reply returns a new, unpopulated Appointment
    ''' rather than Nothing.
    ''' </summary>
    Public Function GetAppointment(ByVal appointmentId As Integer) As WIC.Calendar.Appointment
        Dim appointment As New WIC.Calendar.Appointment()

        Try
            If Me.IsOnLine Then
                Dim serializedAppointment As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointment = Me.ServiceInstance.CalendarServices().GetAppointment(appointmentId)
                If (serializedAppointment.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointment, appointment, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointment = .GetAppointment(appointmentId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointment
    End Function

    ''' <summary>
    ''' Saves a full ClassEnrollment object. Online, the reply is loaded into savedClassEnrollment,
    ''' a new instance, so the argument is not the object returned.
    ''' </summary>
    Public Function SaveClassEnrollment(ByVal classEnrollment As WIC.Calendar.ClassEnrollment) As WIC.Calendar.ClassEnrollment
        Dim serializedClassEnrollment As String = String.Empty
        Dim savedClassEnrollment As New WIC.Calendar.ClassEnrollment()

        Try
            If Me.IsOnLine Then
                Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator
                Call DRALENIATranslator.toXML(classEnrollment, serializedClassEnrollment)
                ' The request XML in serializedClassEnrollment is replaced by the reply before
                ' fromXML reads it.
                serializedClassEnrollment = Me.ServiceInstance.CalendarServices().SaveClassEnrollment(serializedClassEnrollment)
                Call DRALENIATranslator.fromXML(serializedClassEnrollment, savedClassEnrollment)
                DRALENIATranslator = Nothing
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                savedClassEnrollment = oCalendarMgr.SaveClassEnrollment(classEnrollment)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw (ex)
        End Try

        Return savedClassEnrollment
    End Function
    ''' <summary>
    ''' Moves appointments from one clinic and date, inside the startTimeRange to endTimeRange
    ''' window, to another clinic and toDate. The time bounds are strings forwarded unparsed, and
    ''' the resulting AppointmentListItems come from whichever route ran.
    ''' </summary>
    Public Function RescheduleBlockOfAppointments(ByVal agencyId As String, ByVal fromClinicId As String, ByVal toClinicId As String, ByVal fromDate As Date, ByVal startTimeRange As String, ByVal endTimeRange As String, ByVal toDate As Date, _
                                                  ByVal printAppointmentnoticesNow As Boolean) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        Try

            If Me.IsOnLine Then
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                ' All eight arguments are passed positionally; printAppointmentnoticesNow is
                ' forwarded as is, and any printing it controls happens at the receiver.
                serializedAppointments = Me.ServiceInstance.CalendarServices().RescheduleBlockOfAppointments(agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, _
                    endTimeRange, toDate, printAppointmentnoticesNow)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                appointments = oCalendarMgr.RescheduleBlockOfAppointments(agencyId, fromClinicId, toClinicId, fromDate, startTimeRange, _
                    endTimeRange, toDate, printAppointmentnoticesNow)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function
    ''' <summary>
    ''' Takes an ArrayList of ids plus a type string; overload resolution picks this over the
    ''' five-argument GetSchedules because of the argument count.
    ''' </summary>
    Public Function GetSchedules(ByVal appointmentIds As ArrayList, ByVal type As String) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        ' The array is sized before the Try from appointmentIds.Count: for 3 ids it has slots 0 to
        ' 2, and for 0 ids Dim Ids(-1) creates an empty array. A Nothing list fails here, outside
        ' the Try.
        Dim Ids(appointmentIds.Count - 1) As String
        Dim i As Integer
        Try


            If Me.IsOnLine Then
                For i = 0 To appointmentIds.Count - 1
                    ' Each item is converted with ToString for the web method, so an ArrayList
                    ' holding 101 and 205 is sent as "101" and "205".
                    Ids(i) = appointmentIds.Item(i).ToString
                Next
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty

                ' The service takes a String array together with the type string; an empty array
                ' is still sent when the list is empty.
                serializedAppointments = Me.ServiceInstance.CalendarServices().GetSchedules(Ids, type)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                ' Offline, the original ArrayList goes to the manager as it is, and the string
                ' array built above is not used.
                appointments = oCalendarMgr.GetSchedules(appointmentIds, type)
                oCalendarMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function
    ''' <summary>
    ''' Both id arrays are forwarded together in one call, so appointments and class enrollments are
    ''' marked in a single request on either route.
    ''' </summary>
    Public Sub MarkQueuedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal ClassEnrollmentIds() As String)
        If Me.IsOnLine = True Then
            Try
                Me.ServiceInstance.CalendarServices().MarkQueuedAppointmentsPrinted(appointmentIds, ClassEnrollmentIds)
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                oCalendarMgr.MarkQueuedAppointmentsPrinted(appointmentIds, ClassEnrollmentIds)
                oCalendarMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Queued appointments for an agency and clinic between FromDate and ToDate; an empty online
    ''' reply yields an empty AppointmentListItems.
    ''' </summary>
    Public Function GetQueuedAppointments(ByVal AgencyID As String, ByVal ClinicID As String, ByVal FromDate As Date, ByVal ToDate As Date) As WIC.Calendar.AppointmentListItems
        Dim appointments As New WIC.Calendar.AppointmentListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedAppointments As String
                Dim MsgType As String, ErrMsg As String
                MsgType = String.Empty
                ErrMsg = String.Empty
                serializedAppointments = Me.ServiceInstance.CalendarServices().GetQueuedAppointments(AgencyID, ClinicID, FromDate, ToDate)

                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .ReadXMLResponse(serializedAppointments, appointments, MsgType, ErrMsg)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointments = .GetQueuedAppointments(AgencyID, ClinicID, FromDate, ToDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function

    ''' <summary>
    ''' Same two-array shape as MarkQueuedAppointmentsPrinted, but it goes to the missed-appointment
    ''' marker on either route.
    ''' </summary>
    Public Sub MarkMissedAppointmentsPrinted(ByVal appointmentIds() As String, ByVal classEnrollmentIds() As String)
        If Me.IsOnLine = True Then
            Try
                Me.ServiceInstance.CalendarServices().MarkMissedAppointmentsPrinted(appointmentIds, classEnrollmentIds)
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager
                oCalendarMgr.MarkMissedAppointmentsPrinted(appointmentIds, classEnrollmentIds)
                oCalendarMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns MissedAppointmentListItems, and the online reply is loaded with fromXML directly
    ''' rather than through ReadXMLResponse as most readers here are; a zero-length reply leaves the
    ''' empty collection.
    ''' </summary>
    Public Function GetInitialCertifications(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal wicCategories As String, ByVal ClinicId As String) As WIC.Calendar.MissedAppointmentListItems
        Dim appointments As New WIC.Calendar.MissedAppointmentListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedAppointments As String
                ' wicCategories and ClinicId are strings forwarded unchanged, with ClinicId last
                ' in the argument list.
                serializedAppointments = Me.ServiceInstance.CalendarServices().GetInitialCertifications(agencyId, startDate, endDate, wicCategories, ClinicId)
                If (serializedAppointments.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .fromXML(serializedAppointments, appointments)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    appointments = .GetInitialCertifications(agencyId, startDate, endDate, wicCategories, ClinicId)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return appointments
    End Function

    ''' <summary>
    ''' Group class roster for one clinic on classDate, loaded online with fromXML into the
    ''' pre-built collection.
    ''' </summary>
    Public Function GetGroupClassRosterList(ByVal agencyId As String, ByVal clinicId As String, ByVal classDate As Date) As WIC.Calendar.GroupClassRosterListItems
        Dim groupClassRosterListItems As New WIC.Calendar.GroupClassRosterListItems()

        Try
            If Me.IsOnLine Then
                Dim serializedGroupClassRosterListItems As String
                serializedGroupClassRosterListItems = Me.ServiceInstance.CalendarServices().GetGroupClassRosterList(agencyId, clinicId, classDate)
                If (serializedGroupClassRosterListItems.Length > 0) Then
                    Dim DRALENIATranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    With DRALENIATranslator
                        .fromXML(serializedGroupClassRosterListItems, groupClassRosterListItems)
                    End With
                End If
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                With oCalendarMgr
                    groupClassRosterListItems = .GetGroupClassRosterList(agencyId, clinicId, classDate)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return groupClassRosterListItems
    End Function

    ''' <summary>
    ''' The ids arrive as one string and are forwarded verbatim; how that string is split is up to
    ''' the web method or the manager.
    ''' </summary>
    Public Sub DecrementResourceColumn(ByVal appointmentIds As String)
        Try
            If Me.IsOnLine Then
                Call Me.ServiceInstance.CalendarServices().DecrementResourceColumn(appointmentIds)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                oCalendarMgr.DecrementResourceColumn(appointmentIds)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns directly from either route, giving a yes/no answer for the agency, clinic and
    ''' appointmentDate.
    ''' </summary>
    Public Function AppointmentsScheduledForDate(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date) As Boolean
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().AppointmentsScheduledForDate(agencyID, clinicID, appointmentDate)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.AppointmentsScheduledForDate(agencyID, clinicID, appointmentDate)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Narrows the date check to the window between startTime and endTime, both strings forwarded
    ''' without parsing.
    ''' </summary>
    Public Function AppointmentsScheduledForDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal startTime As String, ByVal endTime As String) As Boolean
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().AppointmentsScheduledForDateTime(agencyID, clinicID, appointmentDate, startTime, endTime)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.AppointmentsScheduledForDateTime(agencyID, clinicID, appointmentDate, startTime, endTime)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Adds the resource id (a String here, unlike the Integer ids elsewhere) and includeClasses to
    ''' the date check.
    ''' </summary>
    Public Function AppointmentsScheduledForResource(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean) As Boolean
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().AppointmentsScheduledForResource(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.AppointmentsScheduledForResource(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Combines the resource, includeClasses and a time window; all seven values go in the same
    ''' order to both routes.
    ''' </summary>
    Public Function AppointmentsScheduledForResourceDateTime(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String) As Boolean
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().AppointmentsScheduledForResourceDateTime(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.AppointmentsScheduledForResourceDateTime(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Consider all the appointments and check to see if the current appointment is valid for its duration 
    ''' CM:724
    ''' </summary>
    ''' <param name="agencyID"></param>
    ''' <param name="clinicID"></param>
    ''' <param name="appointmentDate"></param>
    ''' <param name="appointmentResourceID"></param>
    ''' <param name="includeClasses"></param>
    ''' <param name="startTime"></param>
    ''' <param name="endTime"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AppointmentsScheduledForResourceDateTimeDuration(ByVal agencyID As String, ByVal clinicID As String, ByVal appointmentDate As Date, ByVal appointmentResourceID As String, ByVal includeClasses As Boolean, ByVal startTime As String, ByVal endTime As String) As Boolean
        Try
            If Me.IsOnLine Then
                ' The web method is named IsApptScheduledForDuration while the manager keeps the
                ' longer name, so the two routes are linked only by this line.
                Return Me.ServiceInstance.CalendarServices().IsApptScheduledForDuration(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.AppointmentsScheduledForResourceDateTimeDuration(agencyID, clinicID, appointmentDate, appointmentResourceID, includeClasses, startTime, endTime)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Added for CM:800
    ''' </summary>
    ''' <param name="statewicid"></param>
    ''' <param name="appointmentDate"></param>
    ''' <param name="appointmenttime"></param>
    ''' <param name="duration"></param>
    ''' <returns></returns>
    Public Function IsAppointmentScheduledByStatewicid(ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal duration As Integer) As Boolean
        ' statewicid, appointmentDate, the appointmenttime string and an Integer duration are
        ' forwarded unchanged; the overlap test itself is done by the receiver.
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().IsAppointmentScheduledByStatewicid(statewicid, appointmentDate, appointmenttime, duration)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.IsAppointmentScheduledByStatewicid(statewicid, appointmentDate, appointmenttime, duration)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Added for CM:800
    ''' </summary>
    ''' <param name="agencyID"></param>
    ''' <param name="clinicID"></param>
    ''' <param name="statewicid"></param>
    ''' <param name="appointmentDate"></param>
    ''' <param name="appointmenttime"></param>
    ''' <param name="appointmentTypeID"></param>
    ''' <param name="appointmentResourceID"></param>
    ''' <returns></returns>
    Public Function GetResourceColumn(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer) As String
        ' Returns a String column value from either route; appointmentTypeID and
        ' appointmentResourceID are Integers here.
        Try
            If Me.IsOnLine Then
                Return Me.ServiceInstance.CalendarServices().GetResourceColumn(agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID)
            Else
                Dim oCalendarMgr As New WIC.Calendar.CalendarManager()
                Return oCalendarMgr.GetResourceColumn(agencyID, clinicID, statewicid, appointmentDate, appointmenttime, appointmentTypeID, appointmentResourceID)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' pClassScheduleIds defaults to Nothing when omitted, and that Nothing is forwarded to both
    ''' routes. The result is read from a DataSet rather than from typed XML, and there is no Catch,
    ''' so failures reach the caller as raised.
    ''' </summary>
    Public Function GetClassEnrollmentReportData(Optional ByVal pClassScheduleIds As String = Nothing) As WIC.Calendar.ClassEnrollmentReportListItems
        ' Starts as Nothing so that the Finally block can tell whether a DataSet was ever
        ' obtained.
        Dim classEnrollemntData As DataSet = Nothing
        Try
            If IsOnLine = True Then
                Dim strEnrollment As String = ServiceInstance.CalendarServices().GetClassEnrollmentReportData(pClassScheduleIds)
                ' Online, the XML string is turned into a DataSet by ObjectTranslator.fromXML
                ' using the DataSet type.
                classEnrollemntData = ObjectTranslator.fromXML(strEnrollment, GetType(DataSet))
            Else
                Dim calManager As New CalendarManager
                classEnrollemntData = calManager.GetClassEnrollmentReportData(pClassScheduleIds)
            End If

            ' A Nothing DataSet or one with zero tables gives a new, empty
            ' ClassEnrollmentReportListItems rather than Nothing.
            If Not classEnrollemntData Is Nothing AndAlso classEnrollemntData.Tables.Count > 0 Then
                ' Runs modDataSet.ToLocalTime on the DataSet before mapping, so the items are
                ' built from the adjusted values.
                modDataSet.ToLocalTime(classEnrollemntData)
                ' Only Tables(0) is mapped, one ClassEnrollmentReportListItem per row; DirectCast
                ' needs toBusinessObjectCollection to return a ClassEnrollmentReportListItems or a
                ' subtype, or it raises InvalidCastException.
                Return DirectCast(ObjectTranslator.toBusinessObjectCollection(classEnrollemntData.Tables(0), GetType(WIC.Calendar.ClassEnrollmentReportListItems), GetType(WIC.Calendar.ClassEnrollmentReportListItem), Nothing), WIC.Calendar.ClassEnrollmentReportListItems)
            Else
                Return New WIC.Calendar.ClassEnrollmentReportListItems
            End If
        Finally
            ' Runs after the Return value has been built, so the mapping is complete before the
            ' DataSet is disposed; it also runs when the mapping or fetch throws.
            If classEnrollemntData IsNot Nothing Then classEnrollemntData.Dispose()
        End Try
    End Function
End Class
