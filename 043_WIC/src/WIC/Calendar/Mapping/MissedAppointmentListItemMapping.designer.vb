Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [V_INITIAL_CERTIFICATION_PROCESSING_STANDARDS].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class MissedAppointmentListItemMapping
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
                .TableName = "V_INITIAL_CERTIFICATION_PROCESSING_STANDARDS"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        "AgencyId", "AgencyId", _
                        False, "String", _
                        DataType.String, 3))

                .Add _
                    (New FieldMapping(
                        "AgencyName", "AgencyName",
                        False, "String",
                        DataType.String, 50))
                .Add _
                    (New FieldMapping(
                        "ClinicId", "ClinicId",
                        False, "String",
                        DataType.String, 3))
                .Add _
                    (New FieldMapping( _
                        "ClinicName", "ServiceSiteName", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping(
                        "StateWicId", "StateWicId",
                        False, "String",
                        DataType.String, 8))
                .Add _
                    (New FieldMapping(
                        "MemberName", "MemberName",
                        False, "String",
                        DataType.String, 25))
                .Add _
                    (New FieldMapping(
                        "WicStatusCode", "WicStatus",
                        False, "String",
                        DataType.String, 1))
                .Add _
                    (New FieldMapping(
                        "RequestedDate", "RequestedDate",
                        False, "Date",
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "ScheduleDate", "ScheduleDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "FollowupDate", "Followupdate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "Days", "Days", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping(
                        "PrescreeningComments", "PrescreeningComments",
                        False, "String",
                        DataType.String, 200))
                .Add _
                    (New FieldMapping( _
                        "AppointmentComments", "AppointmentComments", _
                        False, "String", _
                        DataType.String, 500))
                .Add _
                    (New FieldMapping( _
                        "FollowupComments", "FollowupComments", _
                        False, "String", _
                        DataType.String, 500))
                .Add _
                    (New FieldMapping( _
                        "IsAppointmentKept", "AppointmentKept", _
                        False, "Boolean", _
                        DataType.Boolean, 1))
                .Add _
                    (New FieldMapping( _
                        "TelePhone1", "Telephone1", _
                        False, "String", _
                        DataType.String, 10))

            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
