Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar.Mapping

Namespace WIC.Calendar

    Partial Public Class CalendarManager

#Region "Resource schedules and class schedules"

        ''' <summary>
        ''' The availability rows of one resource for an agency and clinic, with AvailabilityDate
        ''' inclusive of both startDate and endDate.
        ''' </summary>
        Public Function GetResourceSchedules(ByVal agencyId As String, _
                                             ByVal clinicId As String, _
                                             ByVal startDate As DateTime, _
                                             ByVal endDate As DateTime, _
                                             ByVal appointmentResourceId As Integer) As ResourceSchedules
            Dim bo As New ResourceSchedules
            Dim filters As New Filters

            Try
                filters.Add(New Filter(ResourceSchedule.AgencyIdPropertyName, OperatorType.Equal, agencyId), ComparerType.And_)
                filters.Add(New Filter(ResourceSchedule.ClinicIdPropertyName, OperatorType.Equal, clinicId), ComparerType.And_)
                filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, appointmentResourceId), ComparerType.And_)
                filters.Add(New Filter(ResourceSchedule.AvailabilityDatePropertyName, OperatorType.Greater_Than_Equal_To, startDate), ComparerType.And_)
                filters.Add(New Filter(ResourceSchedule.AvailabilityDatePropertyName, OperatorType.Less_Than_Equal_To, endDate), ComparerType.And_)

                DBHelper.Search(ResourceScheduleMapping.GetMappings, bo, filters)
                Return bo
            Finally
                filters = Nothing
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        '''     This is to Insert and Update the CLASSSCHEDULE entity.
        ''' </summary>
        Public Function SaveClassSchedule(ByVal classSchedule As ClassSchedule) As ClassSchedule
            Try
                DBHelper.Save(classSchedule)
                Return classSchedule
            Finally
                If DBHelper.inTransaction = False Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        '''     This is to delete the CLASSSCHEDULE entity.
        ''' </summary>
        Public Sub DeleteClassSchedule(ByVal classSchedule As ClassSchedule)
            Try
                DBHelper.Delete(classSchedule)
            Finally
                If DBHelper.inTransaction = False Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub

#End Region

#Region "Populate list items from the appointment queries"

        ''' <summary>
        ''' Runs the appointment/class query and adds one AppointmentListItem per row. Each item is
        ''' loaded through its field mappings; a mapped column the query does not return leaves
        ''' that property at its start value.
        ''' </summary>
        Private Sub PopulateAppointmentListItemBOC(ByVal sqlText As String, ByVal boc As AppointmentListItems)
            PopulateBOC(sqlText, boc, GetType(AppointmentListItem))
        End Sub

        ''' <summary>
        ''' Same as PopulateAppointmentListItemBOC, with ScheduleListItem rows.
        ''' </summary>
        Private Sub PopulateScheduleListItemBOC(ByVal sqlText As String, ByVal boc As ScheduleListItems)
            PopulateBOC(sqlText, boc, GetType(ScheduleListItem))
        End Sub

        ''' <summary>
        ''' Same as PopulateAppointmentListItemBOC, with ParticipantScheduleListItem rows.
        ''' </summary>
        Private Sub PopulateParticipantScheduleListItemBOC(ByVal sqlText As String, ByVal boc As ParticipantScheduleListItems)
            PopulateBOC(sqlText, boc, GetType(ParticipantScheduleListItem))
        End Sub

        Private Sub PopulateBOC(ByVal sqlText As String, ByVal boc As BusinessObjectCollection, ByVal itemType As Type)
            Dim reader As IDataReader = Nothing
            Dim item As BusinessObject

            Try
                reader = DBHelper.ExecuteReader(sqlText)
                Do While reader.Read()
                    item = CType(Activator.CreateInstance(itemType), BusinessObject)
                    DBHelper.Load(reader, item)
                    boc.Add(item)
                Loop
            Finally
                ' The reader holds the connection; it is closed before the next command runs.
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try
        End Sub

#End Region

    End Class

End Namespace
