Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Calendar.Mapping

    ''' <summary>
    ''' Mapping to the component named [V_Schedules].
    ''' </summary>
    ''' <remarks>
    ''' This class name should be used with the 
    ''' frameworks data access callable methods
    ''' </remarks>
    Public Class ScheduleListItemMapping
        Inherits MappingBase

#Region "Methods"


        ''' <summary>
        ''' Returns the field mappings
        ''' for this component.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings()
            Dim order As New OrderbyClause()
            With fms

                '--@Table_Declaration--'
                .TableName = "V_Schedules"

                '--@Field_Declaration--'
                .Add _
                    (New FieldMapping( _
                        "AgencyId", "AgencyId", _
                        False, "String", _
                        DataType.String, 3))
                .Add _
                    (New FieldMapping( _
                        "Id", "Id", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "Date", "ScheduleDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "Time", "ScheduleTime", _
                        False, "String", _
                        DataType.String, 4))
                .Add _
                    (New FieldMapping( _
                        "TypeId", "TypeId", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "Typedescription", "TypeDescription", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "Duration", "Duration", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "AppointmentResourceId", "AppointmentResourceId", _
                        False, "Int32", _
                        DataType.Int32, _
                        0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add _
                    (New FieldMapping( _
                        "Resourcename", "ResourceName", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "Householdid", "HouseholdId", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "Telephone", "Telephone1", _
                        False, "String", _
                        DataType.String, 10))
                .Add _
                    (New FieldMapping( _
                        "Comment", "Comment1", _
                        False, "String", _
                        DataType.String, 30))
                .Add _
                    (New FieldMapping( _
                        "AuthRepFirstname", "AuthRepFirstname", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "AuthRepMiddleName", "AuthRepMiddleInitial", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "AuthRepLastname", "AuthRepLastname", _
                        False, "String", _
                        DataType.String, 25))

                .Add _
                    (New FieldMapping( _
                        "StateWicId", "StateWicId", _
                        False, "String", _
                        DataType.String, 8))
                .Add _
                    (New FieldMapping( _
                        "ClinicId", "ClinicId", _
                        False, "String", _
                        DataType.String, 3))
                .Add _
                    (New FieldMapping( _
                        "ClinicName", "ClinicName", _
                        False, "String", _
                        DataType.String, 50))
                .Add _
                    (New FieldMapping( _
                        "MemberName", "MemberName", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "FormattedMemberName", "FormattedMemberName", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "DateOfBirth", "DateOfBirth", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "IsHighRisk", "HighRisk", _
                        False, "Boolean", _
                        DataType.String, 1))
                .Add _
                    (New FieldMapping( _
                        "Wicstatuscode", "WicStatusCode", _
                        False, "String", _
                        DataType.String, 1))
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
                        "Language", "Language", _
                        False, "String", _
                        DataType.String, 135))
                .Add _
                (New FieldMapping( _
                    "IsConfirmed", "Confirmed", _
                    False, "Boolean", _
                    DataType.String, 1))
                .Add _
                    (New FieldMapping( _
                       "CreateDate", "CreateDate", _
                       False, "Date", _
                       DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add _
                    (New FieldMapping( _
                        "Prescreeningcomments", "PrescreeningComments", _
                        False, "String", _
                        DataType.String, 0))
                .Add _
                    (New FieldMapping( _
                        "IsScheduleKept", "AppointmentKept", _
                        False, "Boolean", _
                        DataType.String, 1))
                .Add _
                    (New FieldMapping( _
                        "FollowupDate", "FOLLOWUPDATE", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                    (New FieldMapping( _
                        "FollowupComments", "Followupcomments", _
                        False, "String", _
                        DataType.String, 500))
                .Add _
                   (New FieldMapping( _
                       "AppointmentComments", "AppointmentComments", _
                       False, "String", _
                       DataType.String, 500))
                .Add _
                    (New FieldMapping( _
                        "ResourceColumn", "ResourceColumn", _
                        False, "Int32", _
                        DataType.Int32, 0))
                .Add _
                                    (New FieldMapping( _
                        "FirstName", "FirstName", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "LastName", "LastName", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "MiddleInitial", "MiddleInitial", _
                        False, "String", _
                        DataType.String, 25))
                .Add _
                    (New FieldMapping( _
                        "LanguagePreferred", "LanguagePreferred", _
                        False, "String", _
                        DataType.String, 2))
                .Add _
                    (New FieldMapping( _
                        "ConfirmedDate", "ConfirmedDate", _
                        False, "Date", _
                        DataType.Date, 0))
                .Add _
                   (New FieldMapping( _
                       "ConfirmedComment", "ConfirmedComment", _
                       False, "String", _
                       DataType.String, 500))

                order.Add("Date", SortDirection.Ascending)
                order.Add("Time", SortDirection.Ascending)
                .OrderBy = order
            End With
            Return fms
        End Function


#End Region


    End Class


End Namespace
