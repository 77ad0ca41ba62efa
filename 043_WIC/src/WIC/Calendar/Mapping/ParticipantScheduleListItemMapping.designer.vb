Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [V_SCHEDULES].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class ParticipantScheduleListItemMapping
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
                .TableName = "V_SCHEDULES"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        "HouseholdId", "HouseholdId", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "StateWicId", "StateWicId", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "MemberName", "MemberName", _
                        False, "String", _
                        DataType.String, 49))
                .Add _
                    (New FieldMapping( _
                        "MailAddress", "MemberAddress", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "MailCity", "MemberCity", _
                        False, "String", _
                        DataType.String, 30))
                .Add _
                    (New FieldMapping( _
                        "MailState", "MemberState", _
                        False, "String", _
                        DataType.String, 2))
                .Add _
                    (New FieldMapping( _
                        "MailZip", "MemberZip", _
                        False, "String", _
                        DataType.String, 9))
                .Add _
                    (New FieldMapping( _
                        "Telephone", "Telephone", _
                        False, "String", _
                        DataType.String, 10))
                .Add _
                    (New FieldMapping( _
                        "ScheduleDate", "ScheduleDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "ScheduleTime", "ScheduleTime", _
                        False, "String", _
                        DataType.String, 4))
                .Add _
                    (New FieldMapping( _
                        "AppointmentType", "TypeDescription", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "ResourceName", "ResourceName", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "WicStatus", "WicStatus", _
                        False, "String", _
                        DataType.String, 20))
                .Add _
                    (New FieldMapping( _
                        "GroupTopic", "GroupTopic", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                       "CreateDate", "CreateDate", _
                       False, "Date", _
                       DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add _
                    (New FieldMapping( _
                        "ScheduleKept", "ScheduleKept", _
                        False, "String", _
                        DataType.String, 1))
                .Add _
                    (New FieldMapping( _
                        "FollowupDate", "FollowupDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "AppointmentComments", "AppointmentComments", _
                        False, "String", _
                        DataType.String, 500))
                .Add _
                    (New FieldMapping( _
                        "FollowupComments", "Followupcomments", _
                        False, "String", _
                        DataType.String, 500))
                .Add _
                    (New FieldMapping( _
                        "Duration", "Duration", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "AppointmentID", "ID", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                    (New FieldMapping( _
                        "Type", "Type", _
                        False, "String", _
                        DataType.String, 2))

            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
