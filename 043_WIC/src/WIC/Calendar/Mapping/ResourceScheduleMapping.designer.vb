Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [RESOURCESCHEDULE].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class ResourceScheduleMapping
        Inherits MappingBase

#Region "Methods"


        ''' <summary>
        ''' Returns the field mappings
        ''' for this component.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings()
            With fms

                '--@Table_Declaration--'
                .TableName = "RESOURCESCHEDULE"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        "AgencyId", "AGENCYID", _
                        True, "String", _
                        DataType.String, 3))

                .Add _
                    (New FieldMapping( _
                        "ClinicId", "SERVICESITEID", _
                        True, "String", _
                        DataType.String, 3))

                .Add _
                    (New FieldMapping( _
                        "AppointmentResourceId", "APPOINTMENTRESOURCEID", _
                        True, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))

                .Add _
                    (New FieldMapping( _
                        "AvailabilityDate", "AVAILABILITYDATE", _
                        True, "Date", _
                        DataType.Date, 0))

                .Add _
                    (New FieldMapping( _
                        "StartTime", "STARTTIME", _
                        True, "String", _
                        DataType.String, 4))

                .Add _
                    (New FieldMapping( _
                        "EndTime", "ENDTIME", _
                        False, "String", _
                        DataType.String, 4))

                .Add _
                    (New FieldMapping( _
                        "AvailabilityColumns", "AVAILABILITYCOLUMNS", _
                        False, "Integer", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                       "CreateUser", "CREATEUSERID", _
                       False, "String", _
                       DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add _
                    (New FieldMapping( _
                       "CreateDate", "CREATEDTTM", _
                       False, "Date", _
                       DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add _
                    (New FieldMapping( _
                       "ModifyUser", "MODIFYUSERID", _
                       False, "String", _
                       DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add _
                    (New FieldMapping( _
                       "ModifyDate", "MODIFYDTTM", _
                       False, "Date", _
                       DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
