Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [V_MissedAppointments].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class MissedappointmentsMapping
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
                .TableName = "V_MissedAppointments"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        "AppointmentId", "AppointmentId", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "AppointmentDate", "AppointmentDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "StateWicId", "StateWicID", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "HouseholdId", "HouseholdId", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "AppointmentTypeId", "AppointmentTypeID", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "TypeDescription", "AppointmentType", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "GroupTopic", "GroupTopic", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "MemberName", "MemberName", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping(
                        "WicStatus", "WicCategory",
                        False, "String",
                        DataType.String, 1))
                .Add _
                    (New FieldMapping(
                        "WicStatusCode", "WicStatus",
                        False, "String",
                        DataType.String, 20))
                .Add _
                    (New FieldMapping(
                        "AgencyAddress", "MailAddress",
                        False, "String",
                        DataType.String, 50))
                .Add _
                    (New FieldMapping(
                        "AgencyCity", "MailCity",
                        False, "String",
                        DataType.String, 30))
                .Add _
                    (New FieldMapping(
                        "Telephone", "Telephone1",
                        False, "String",
                        DataType.String, 10))
                .Add _
                    (New FieldMapping(
                        "AgencyId", "AgencyId",
                        False, "String",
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
                    (New FieldMapping(
                        "ClinicName", "ClinicName",
                        False, "String",
                        DataType.String, 50))
                .Add _
                   (New FieldMapping(
                       "LanguagePreferred", "LANGUAGEPREFERENCE",
                       False, "String",
                       DataType.String, 2))
                .Add _
                   (New FieldMapping(
                       "FollowUpDate", "FOLLOWUPDATE",
                       False, "Date",
                       DataType.Date, 0))

                .Add _
                   (New FieldMapping(
                       "FollowUpComments", "Followupcomments",
                       False, "String",
                       DataType.String, 500))
                .Add _
                    (New FieldMapping(
                        "IsFollowupCompleted", "FOLLOWUPCOMPLETED",
                        False, "Boolean",
                        DataType.Boolean, 1))
                .Add _
                    (New FieldMapping(
                        "MemberState", "MailState",
                        False, "String",
                        DataType.String, 30))
                .Add _
                    (New FieldMapping(
                        "MemberZip", "MailZip",
                        False, "String",
                        DataType.String, 30))

            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
