Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [V_NOSHOW_APPOINTMENTS].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class NoShowAppointmentListItemMapping
        Inherits MappingBase

#Region "Methods"

        Public Const DbCol_AppointmentDte As String = "AppointmentDate"
        Public Const DbCol_AgencyId As String = "AgencyId"

        Public Const DbCol_ServiceSiteId As String = "ServiceSiteId"

        ''' <summary>
        ''' Returns the field mappings
        ''' for this component.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings()
            With fms

                '--@Table_Declaration--'
                .TableName = "V_NOSHOW_APPOINTMENTS"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        DbCol_AgencyId, DbCol_AgencyId, _
                        False, "String", _
                        DataType.String, 3))

                .Add _
                   (New FieldMapping( _
                       "AgencyName", "AgencyName", _
                       False, "String", _
                       DataType.String, 50))

                .Add _
                     (New FieldMapping( _
                         "ClinicId", DbCol_ServiceSiteId, _
                         False, "String", _
                         DataType.String, 3))

                .Add _
                    (New FieldMapping( _
                        "ClinicName", "ClinicName", _
                        False, "String", _
                        DataType.String, 50))

                .Add _
                    (New FieldMapping( _
                        DbCol_AppointmentDte, DbCol_AppointmentDte, _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "TimeSliceId", "TimeSliceId", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "ShortTime", "ShortTime", _
                        False, "String", _
                        DataType.String, 5))
                .Add _
                 (New FieldMapping( _
                     "LongTimeStart", "LongTimeStart", _
                     False, "Int32", _
                     DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "LongTimeEnd", "LongTimeEnd", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "TotalAppointments", "TotalAppointments", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "AppointmentsKept", "AppointmentsKept", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "AppointmentsMissed", "AppointmentsMissed", _
                        False, "Int32", _
                        DataType.Int32, 0))

            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
