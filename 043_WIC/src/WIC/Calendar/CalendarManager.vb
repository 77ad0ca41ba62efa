' Marks appointments and class enrollments as kept or unkept, and reads scheduling data for an
' agency and clinic over a date range: business days, business hours, holidays, resource
' schedules, class schedules, appointment lookups and a missed-appointments report. Most readers
' build a Filters collection of AND-joined conditions and pass it with a field mapping to
' DBHelper.Search, which fills the collection handed in. A few readers instead build SQL text or
' call a stored procedure. Updates that load and save a business object run inside a DBHelper
' transaction, which is committed on success and rolled back before the exception is rethrown.
' Nearly every method closes the shared DBHelper connection in its Finally block, but only when no
' transaction is open. The composite getters call the single-purpose getters one after another.
Option Explicit On 

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports WIC.Common.Components
Imports WIC.Participant
Imports WIC.Calendar.Mapping
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Common
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.AppLogger

Namespace WIC.Calendar
Partial Public Class CalendarManager
  Inherits Common.BusinessManagerBase

#Region "Schedules"
#Region "Create/Update"

#Region "Appointment"

#End Region

#End Region

#Region "ClassEnrollment"
  ''' <summary>
  ''' Loads the appointment by id, sets its kept flag and saves it in one transaction. When
  ''' toggleOffSite is true, ParticipantManager.ToggleOnSite is also called for the appointment's
  ''' participant before the commit. An exception from that call therefore reaches the Catch block
  ''' and rolls back the saved flag.
  ''' </summary>
  Public Sub MarkApptKept(ByVal apptId As Integer, ByVal toggleOffSite As Boolean)
    Dim aBo As New Appointment
    Dim participantMgr As New ParticipantManager

    Try
      ' The key must be set before Load so that Load can find the row. BeginTrans comes first so
      ' that the read and the write share the transaction.
      aBo.AppointmentId = apptId
      DBHelper.BeginTrans()
      DBHelper.Load(aBo)

      aBo.WasApptKept = True
      DBHelper.Save(aBo)

      If toggleOffSite Then
        ' DateTime.MinValue formatted as MMddyyyyHHmmss gives the fixed text "01010001000000".
        ' That text and an empty string are passed through as they stand.
        participantMgr.ToggleOnSite(aBo.StateWicId, DateTime.MinValue.ToString("MMddyyyyHHmmss"), "")
      End If

      DBHelper.CommitTrans()

    Catch ex As Exception
      DBHelper.RollbackTrans()
      Throw ex
    Finally
      aBo = Nothing
      participantMgr = Nothing

      ' Closes only when DBHelper reports no open transaction and the connection is open. A
      ' transaction still in progress keeps its connection.
      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Sub
  ''' <summary>
  ''' Runs two direct updates for one participant with no transaction of its own and no connection
  ''' close. Today's appointments are set kept, and enrollments in classes held today are set kept.
  ''' Both updates stamp modifydttm with the server's current time. Doubling single quotes in the id
  ''' keeps the quoted literal intact.
  ''' </summary>
  Public Sub MarkAppointmentKeptForMemberDuringCheckIssuance(ByVal StateWicID As String)
    Dim strQuery As String

    ' Today.ToShortDateString follows the application's current culture, so the database must read
    ' dates written in that format for the comparison to match.
    strQuery = "Update Appointment Set AppointmentKept = 'Y', modifydttm = getdate() where AppointmentDate = '" & Today.ToShortDateString & "' and statewicid = '" & Replace(StateWicID, "'", "''") & "'"
    DBHelper.ExecuteNonQuery(strQuery)

    ' The correlated subquery yields the enrollment's own ClassScheduleID only when that
    ' schedule's ClassDate is today. Enrollments in classes on any other day match nothing and are
    ' left unchanged.
    strQuery = "Update ClassEnrollment set EnrollmentKept = 'Y', modifydttm = getdate() where statewicid = '" & Replace(StateWicID, "'", "''") & "'" & _
               " and ClassEnrollment.ClassScheduleID = (select CS.ClassScheduleID from ClassSchedule CS Where CS.ClassScheduleID = ClassEnrollment.ClassScheduleID and ClassDate = '" & Today.ToShortDateString & "' )"
    DBHelper.ExecuteNonQuery(strQuery)
  End Sub

  ''' <summary>
  ''' Follows the same load, flag, save and commit pattern as MarkApptKept, but for a class
  ''' enrollment, and never touches the participant's on-site state.
  ''' </summary>
  Public Sub MarkClassEnrollmentKept(ByVal enrollmentId As Integer)
    Dim enrollmentBo As New ClassEnrollment
    Dim bll As New Participant.ParticipantManager

    Try
      enrollmentBo.EnrollmentId = enrollmentId
      DBHelper.BeginTrans()
      DBHelper.Load(enrollmentBo)

      enrollmentBo.IsEnrollmentKept = True
      DBHelper.Save(enrollmentBo)

      DBHelper.CommitTrans()
    Catch ex As Exception
      DBHelper.RollbackTrans()
      Throw ex
    Finally
      enrollmentBo = Nothing
      bll = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Clears the kept flag set by MarkApptKept. Any on-site change made by MarkApptKept is left as
  ''' it is.
  ''' </summary>
  Public Sub MarkApptAsUnKept(ByVal apptId As Integer)
    Dim aBo As New Appointment

    Try
      aBo.AppointmentId = apptId
      DBHelper.BeginTrans()
      DBHelper.Load(aBo)

      aBo.WasApptKept = False
      DBHelper.Save(aBo)

      DBHelper.CommitTrans()
    Catch ex As Exception
      DBHelper.RollbackTrans()
      Throw ex
    Finally
      aBo = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Sub

#End Region

#Region "Get"

#Region "Calendar"

#Region "Schedule"

#Region "BusinessDays"
  ''' <summary>
  ''' Returns the business days for one agency and clinic whose date lies between startDate and
  ''' endDate, with both bounds inclusive. When no row matches, the returned collection is empty,
  ''' not Nothing.
  ''' </summary>
  Public Function GetBusinessDays(ByVal agencyId As String, _
                                  ByVal clinicId As String, _
                                  ByVal startDate As DateTime, _
                                  ByVal endDate As DateTime) As BusinessDays
    Dim bo As New BusinessDays
    Dim filters As New Filters

    Try
      filters.Add(New Filter(BusinessDay.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(BusinessDay.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(BusinessDay.BusinessDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(BusinessDay.BusinessDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      DBHelper.Search(BusinessDayMapping.GetMappings, bo, filters)
      Return bo
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function
#End Region

#Region "BusinessHours"
  ''' <summary>
  ''' Uses the same four inclusive filters as GetBusinessDays, applied to business hours. The
  ''' collection is returned after the Try block, so it is filled by the time the Finally block has
  ''' run.
  ''' </summary>
  Public Function GetBusinessHours(ByVal agencyId As String, _
                                   ByVal clinicId As String, _
                                   ByVal startDate As DateTime, _
                                   ByVal endDate As DateTime) As BusinessHours
    Dim bo As New BusinessHours
    Dim filters As New Filters

    Try
      filters.Add(New Filter(BusinessHour.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(BusinessHour.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(BusinessHour.BusinessDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(BusinessHour.BusinessDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      DBHelper.Search(BusinessHourMapping.GetMappings(), bo, filters)
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return bo
  End Function
#End Region

#Region "Holidays"
  ''' <summary>
  ''' Uses the same four inclusive filters, applied to holidays by holiday date.
  ''' </summary>
  Public Function GetHolidays(ByVal agencyId As String, _
                              ByVal clinicId As String, _
                              ByVal startDate As DateTime, _
                              ByVal endDate As DateTime) As Holidays
    Dim filters As New Filters
    Dim bo As New Holidays

    Try
      filters.Add(New Filter(Holiday.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(Holiday.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(Holiday.HolidayDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(Holiday.HolidayDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      DBHelper.Search(HolidayMapping.GetMappings, bo, filters)
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return bo
  End Function
#End Region

#Region "ScheduleMasters"
  ''' <summary>
  ''' Fills the three parts with three separate searches that share the same arguments. Each inner
  ''' getter may close the connection when it finishes, so the connection can open and close three
  ''' times. An exception from any part stops the later parts.
  ''' </summary>
  Public Function GetScheduleMasters(ByVal agencyId As String, _
                                     ByVal clinicId As String, _
                                     ByVal startDate As DateTime, _
                                     ByVal endDate As DateTime) As ScheduleMasters
    Dim bo As New ScheduleMasters

    Try
      bo.BusinessDays = GetBusinessDays(agencyId, clinicId, startDate, endDate)
      bo.BusinessHours = GetBusinessHours(agencyId, clinicId, startDate, endDate)
      bo.Holidays = GetHolidays(agencyId, clinicId, startDate, endDate)
    Catch ex As Exception
      Throw ex
    End Try

    Return bo
  End Function
#End Region


#Region "GetClassSchedules"
  ''' <summary>
  ''' Filters by agency and clinic only when both ids are non-empty. Otherwise it filters by
  ''' household. For example, a filled agencyId with an empty clinicId takes the household branch,
  ''' and agencyId is then ignored. Both branches also require an exact class date match.
  ''' </summary>
  Public Function GetClassSchedules(ByVal agencyId As String, _
                                    ByVal clinicId As String, _
                                    ByVal householdId As String, _
                                    ByVal classDate As DateTime) As ClassScheduleListItems
    Dim boc As New ClassScheduleListItems
    Dim filters As New Filters

    Try
      If clinicId <> String.Empty And agencyId <> String.Empty Then
        filters.Add(New Filter(ClassScheduleListItem.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
        filters.Add(New Filter(ClassScheduleListItem.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
        filters.Add(New Filter(ClassScheduleListItem.ClassDatePropertyName, OperatorType.Equal, classDate), ComparerType.And_)
      Else
        filters.Add(New Filter(ClassScheduleListItem.HouseholdIdPropertyName, OperatorType.Equal, householdId), ComparerType.And_)
        filters.Add(New Filter(ClassScheduleListItem.ClassDatePropertyName, OperatorType.Equal, classDate), ComparerType.And_)
      End If
      DBHelper.Search(ClassScheduleListItemMapping.GetMappings, boc, filters)


    Catch ex As Exception
      Throw ex
    Finally
      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return boc
  End Function
#End Region

#Region "CheckClassSchedules"
  ''' <summary>
  ''' Returns True when at least one class-schedule row exists in the inclusive date range for this
  ''' agency, clinic, appointment resource and class type, and that row carries an enrollment id.
  ''' Class slots with no enrollment are not counted.
  ''' </summary>
  Public Function CheckClassSchedules(ByVal agencyId As String, ByVal clinicId As String, _
                               ByVal startDate As DateTime, ByVal endDate As DateTime, _
                               ByVal appointmentResourceId As String, ByVal classTypeId As String) As Boolean
    Dim listitems As New ClassScheduleListItems
    Dim filters As New Filters

    Try
      filters.Add(New Filter(ClassScheduleListItem.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.ClassDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.ClassDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.EnrollmentIdPropertyName, OperatorType.Is_Not_Null), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.AppointmentResourceIdPropertyName, OperatorType.Equal, appointmentResourceId), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.ClassTypeIdPropertyName, OperatorType.Equal, classTypeId), ComparerType.And_)
      filters.Add(New Filter(ClassScheduleListItem.EnrollmentIdPropertyName, OperatorType.Is_Not_Null), ComparerType.And_)
      DBHelper.Search(ClassScheduleListItemMapping.GetMappings, listitems, filters)

      ' A single matching row is enough to make the result True.
      If listitems.Count > 0 Then
        Return True
      Else
        Return False
      End If

    Catch ex As Exception
      Throw ex
    Finally
      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function
#End Region

#Region "same day slot not available"
  ''' <summary>
  ''' Calls the stored procedure uspIsDatesFullyBooked and returns every result set it produces,
  ''' unchanged, in a DataSet. The agency and site parameters are declared as VarChar of size 3, so
  ''' longer values are truncated to three characters when sent.
  ''' </summary>
  Public Function IsDatesFullyBooked(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal startDate As Date, ByVal EndDate As Date) As DataSet
    Dim _IsAvailable As Boolean = False
    Dim _unAvailableTimeRange As String = ""
    Dim oDs As New DataSet
    Dim cmd As SqlCommand = Nothing

    Try
      cmd = New SqlCommand("uspIsDatesFullyBooked", DBHelper.DatabaseConnection)

      cmd.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = agencyId
      cmd.Parameters.Add("@SITEID", SqlDbType.VarChar, 3).Value = serviceSiteId
      cmd.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = startDate
      cmd.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = EndDate

      cmd.CommandType = CommandType.StoredProcedure
      ' Allows 180 seconds, instead of the 30-second SqlCommand default, before the call times
      ' out.
      cmd.CommandTimeout = 180

      ' SqlDataAdapter.Fill opens the connection if it is closed and closes it again afterward.
      ' The Finally close therefore matters only when the connection was already open.
      Dim adapter As New SqlDataAdapter(cmd)
      adapter.Fill(oDs)
      Return oDs


    Catch ex As Exception
      Throw ex
    Finally
      If cmd IsNot Nothing Then
        cmd.Dispose()
      End If
      ' Unlike the other readers, this block closes an open connection without checking whether a
      ' transaction is in progress.
      If (DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If

    End Try
  End Function
#End Region

#End Region

#Region "Appointment"

#Region "AppointmentMasters"
  ''' <summary>
  ''' Combines business days, business hours, holidays and resource schedules for the same agency,
  ''' clinic and date range, using four separate searches run in that order.
  ''' </summary>
  Public Function GetAppointmentMasters(ByVal agencyId As String, _
                                        ByVal clinicId As String, _
                                        ByVal householdId As String, _
                                        ByVal startDate As DateTime, _
                                        ByVal endDate As DateTime) As AppointmentMasters
    Dim returnBO As New AppointmentMasters

    Try
      With returnBO
        .BusinessDays = GetBusinessDays(agencyId, clinicId, startDate, endDate)
        .BusinessHours = GetBusinessHours(agencyId, clinicId, startDate, endDate)
        .Holidays = GetHolidays(agencyId, clinicId, startDate, endDate)
        .ResourceSchedules = GetResourceSchedules(agencyId, clinicId, startDate, endDate)
      End With

      Return returnBO
    Catch ex As Exception
      Throw ex
    End Try
  End Function
#End Region

#Region "ResourceSchedule"
  ''' <summary>
  ''' Returns the resource schedules for an agency and clinic. The inclusive date filters are added
  ''' only when neither date is DateTime.MinValue. For example, with startDate at MinValue and
  ''' endDate set, both filters are skipped, and every schedule for that agency and clinic is
  ''' returned.
  ''' </summary>
  Public Function GetResourceSchedules(ByVal agencyId As String, _
                                       ByVal clinicId As String, _
                                       ByVal startDate As DateTime, _
                                       ByVal endDate As DateTime) As ResourceSchedules
    Dim bo As New ResourceSchedules
    Dim filters As New Filters

    Try
      filters.Add(New Filter(ResourceSchedule.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(ResourceSchedule.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      If Not (startDate = DateTime.MinValue) And Not (endDate = DateTime.MinValue) Then
        filters.Add(New Filter(ResourceSchedule.AvailabilityDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
        filters.Add(New Filter(ResourceSchedule.AvailabilityDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      End If

      DBHelper.Search(ResourceScheduleMapping.GetMappings, bo, filters)
      Return bo
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
#End Region

#End Region

#End Region

#End Region

#Region "Schedule"
  ''' <summary>
  ''' Builds one SQL statement from two parts. The first part is an appointment query filtered on
  ''' agency, service site and AppointmentDate. The second part is a class query filtered on the
  ''' same values against ClassDate. The statement is handed to PopulateScheduleListItemBOC to fill
  ''' the result.
  ''' </summary>
  Public Function GetScheduleListItems(ByVal agencyId As String, _
                                       ByVal clinicId As String, _
                                       ByVal startDate As DateTime, _
                                       ByVal endDate As DateTime) As ScheduleListItems

    Dim boc As New ScheduleListItems
    Dim sQuery As New StringBuilder
    Dim filters As New Filters

    Try
      filters.Add(New Filter(ScheduleListItem.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(ScheduleListItem.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(ScheduleListItem.ScheduleDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(ScheduleListItem.ScheduleDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)

      ' The text from BuildApptQueryPart1 must end where a WHERE clause can follow, because the
      ' conditions are appended directly after it. The same holds for BuildApptQueryPart2 further
      ' down.
      sQuery.Append(BuildApptQueryPart1())
      sQuery.Append("WHERE   A.AGENCYID          = '" & Replace(agencyId, "'", "''") & "'" + vbCrLf)
      sQuery.Append("AND     A.ServiceSiteId     = '" & Replace(clinicId, "'", "''") & "'" + vbCrLf)
      sQuery.Append("AND     A.AppointmentDate  >= '" & startDate.ToShortDateString & "'" + vbCrLf)
      sQuery.Append("AND     A.AppointmentDate  <= '" & endDate.ToShortDateString & "'" + vbCrLf + vbCrLf)

      ' UNION, not UNION ALL, drops rows that are identical across or within the two parts. Both
      ' parts must therefore return matching column lists.
      sQuery.Append("  UNION " + vbCrLf + vbCrLf)

      sQuery.Append(BuildApptQueryPart2(True))
      sQuery.Append("WHERE   CS.AGENCYID       = '" & Replace(agencyId, "'", "''") & "'" + vbCrLf)
      sQuery.Append("AND     CS.ServiceSiteId  = '" & Replace(clinicId, "'", "''") & "'" + vbCrLf)
      ' Both date bounds are inclusive and are written with ToShortDateString. They depend on the
      ' current culture in the same way as the check-issuance update.
      sQuery.Append("AND     CS.Classdate     >= '" & startDate.ToShortDateString & "'" + vbCrLf)
      sQuery.Append("AND     CS.Classdate     <= '" & endDate.ToShortDateString & "'" + vbCrLf)

      PopulateScheduleListItemBOC(sQuery.ToString(), boc)
      Return boc
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function
#End Region

#Region "Appointment"

#Region "AppointmentLookup"
  ''' <summary>
  ''' Gathers the lookup lists for an agency: its appointment resources, its locations from
  ''' SecurityManager and its appointment types. MemberListItems is set to a new, empty collection,
  ''' so callers receive no members from this method.
  ''' </summary>
  Public Function GetAppointmentLookup(ByVal agencyId As String, _
                                       ByVal clinicId As String, _
                                       ByVal startDate As DateTime, _
                                       ByVal endDate As DateTime) As AppointmentLookup
    Dim bo As New AppointmentLookup
    Dim securityMgr As New SecurityManager
    Dim participantMgr As New ParticipantManager
    Dim localData As New LocalReferenceData

    Try
      With bo
        .AppointmentResources = Me.GetAppointmentResources(agencyId)
        .Locations = securityMgr.GetLocations(agencyId)
        .MemberListItems = New MemberListItems()
        .AppointmentTypes = Me.GetAppointmentTypes(agencyId)
      End With

      Return bo
    Catch ex As Exception
      Throw ex
    Finally
    End Try

  End Function
#End Region

#Region "AppointmentResources"
  ''' <summary>
  ''' Returns resources that belong to the agency together with resources that have no agency at
  ''' all. The second filter is joined with Or_ instead of And_. Rows come back ordered by
  ''' IsNoDelete descending first and then by sort order ascending.
  ''' </summary>
  Public Function GetAppointmentResources(ByVal agencyId As String) As AppointmentResources
    Dim appointmentResources As New AppointmentResources
    Dim mappings As FieldMappings
    Dim filters As New Filters
    Dim ret As AppointmentResources
    Dim sort As New OrderbyClause

    Try
      filters.Add(New Filter(AppointmentResource.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(AppointmentResource.AgencyIdPropertyName, OperatorType.Is_Null), ComparerType.Or_)
      mappings = AppointmentResourceMapping.GetMappings
      sort.Add("IsNoDelete", SortDirection.DESC)
      sort.Add(AppointmentResource.SortOrderPropertyName, SortDirection.ASC)
      ' The ordering is attached to the mappings object returned by GetMappings, so that
      ' DBHelper.Search applies it to this query.
      mappings.OrderBy = sort
      DBHelper.Search(mappings, appointmentResources, filters)

      ret = appointmentResources
      Return ret
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
#End Region

#Region "AppointmentTypes"
  ''' <summary>
  ''' Filters on agency only. Unlike appointment resources, types without an agency are not
  ''' included.
  ''' </summary>
  Public Function GetAppointmentTypes(ByVal agencyId As String) As AppointmentTypes

    Dim bo As New AppointmentTypes
    Dim filters As New Filters

    Try
      filters.Add(New Filter(AppointmentType.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      DBHelper.Search(AppointmentTypeMapping.GetMappings, bo, filters)

      Return bo

    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function
#End Region

#End Region

#End Region

#Region "Reports"

#Region "MissedAppointments Report"
  ''' <summary>
  ''' Returns appointments for the report within the inclusive date range for one agency and clinic.
  ''' When categories are given, the rows are limited to those WIC status codes. Unless classes are
  ''' included, group nutrition appointments are excluded. The rows are then sorted by appointment
  ''' date in memory, and each member zip is reformatted.
  ''' </summary>
  Public Function GetMissedAppointments(ByVal agencyId As String, _
                                        ByVal clinicId As String, _
                                        ByVal startDate As DateTime, _
                                        ByVal endDate As DateTime, _
                                        ByVal wicCategories As String, _
                                        ByVal sortAscending As Boolean, _
                                        ByVal includeClasses As Boolean) As AppointmentListItems
    Dim returnBOC As New AppointmentListItems
    Dim filters As New Filters

    Try
      filters.Add(New Filter(AppointmentListItem.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
      filters.Add(New Filter(AppointmentListItem.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
      filters.Add(New Filter(AppointmentListItem.AppointmentDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
      filters.Add(New Filter(AppointmentListItem.AppointmentDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)
      If wicCategories IsNot Nothing Then
        ' Splits the comma-separated codes into the In list. For example, "A,B" becomes {"A","B"}.
        ' Spaces are kept, so "A, B" yields " B", which matches only a code stored with that
        ' leading space. When the value is Nothing, no status filter is added.
        filters.Add(New Filter(AppointmentListItem.WicStatusCodePropertyName, OperatorType.In, wicCategories.Split(","c)), ComparerType.And_)
      End If
      If Not includeClasses Then
        ' Compares the first 15 characters of AppointmentType, which is exactly the length of
        ' "Group Nutrition". Any type that starts with that phrase is therefore excluded, whatever
        ' follows it.
        filters.Add(New Filter("left(AppointmentType,15)", OperatorType.Not_Equal, "Group Nutrition"), ComparerType.And_)
      End If
      DBHelper.Search(MissedappointmentsMapping.GetMappings, returnBOC, filters)
      ' Sorting happens after the search, on the filled collection, so the direction choice never
      ' changes which rows are returned.
      If sortAscending Then
        returnBOC.Sort(AppointmentListItem.AppointmentDatePropertyName, SortDirection.ASC)
      Else
        returnBOC.Sort(AppointmentListItem.AppointmentDatePropertyName, SortDirection.DESC)
      End If
      ' Every item's zip is passed through Common.Utilities.FormatZip before the collection is
      ' returned.
      For Each E As AppointmentListItem In returnBOC
        E.MemberZip = Common.Utilities.FormatZip(E.MemberZip)
      Next

      Return returnBOC
    Catch ex As Exception
      Throw ex
    Finally
      filters = Nothing

      If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try
  End Function
#End Region

#End Region

  ''' <summary>
  ''' Overrides the base manager's Verify with an empty body, so this manager performs no checks of
  ''' its own.
  ''' </summary>
  Public Overrides Sub Verify()

  End Sub
End Class
End Namespace
