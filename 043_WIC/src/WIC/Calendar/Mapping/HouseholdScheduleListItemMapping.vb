' Maps every column of the V_Schedules view to a household schedule list item. It brings together
' the schedule's date, time and type, the resource and clinic, the household member's names and
' status, and the follow-up and comment text. Property names are written as they stand, so several
' differ from their column only in letter case. A few columns carry roles or conversions that the
' other calendar mappings do not.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class HouseholdScheduleListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Methods"

        ''' <summary>
        ''' Get the consolidated field mappings for Household Schedule object
        ''' </summary>
        ''' <returns>mapping for the all the coloms of V_Schedules view</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_Schedules"
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.nvarchar, 3))
                ' Id, Duration, TypeId and AppointmentResourceId are tagged with the Integer field
                ' type and size 0. ResourceColumn below is an Int32 column with no field type
                ' given.
                .Add(New FieldMapping("Id", "Id", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
                .Add(New FieldMapping("Duration", "Duration", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
                ' The property Wicstatuscode differs only in case from its WicStatusCode column.
                ' Similar pairs below include Typedescription, Resourcename, Householdid and
                ' Prescreeningcomments.
                .Add(New FieldMapping("Wicstatuscode", "WicStatusCode", False, "String", DataType.nvarchar, 1))
                ' Date and Time take the ScheduleDate and ScheduleTime columns, so the property
                ' and column names differ.
                .Add(New FieldMapping("Date", "ScheduleDate", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("Time", "ScheduleTime", False, "String", DataType.nvarchar, 4))
                .Add(New FieldMapping("TypeId", "TypeId", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
                .Add(New FieldMapping("Typedescription", "TypeDescription", False, "String", DataType.nvarchar, 50))
                .Add(New FieldMapping("AppointmentResourceId", "AppointmentResourceId", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))
                .Add(New FieldMapping("Resourcename", "ResourceName", False, "String", DataType.nvarchar, 50))
                .Add(New FieldMapping("Householdid", "HouseholdId", False, "String", DataType.nvarchar, 8))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.nvarchar, 8))
                .Add(New FieldMapping("ClinicId", "ClinicId", False, "String", DataType.nvarchar, 3))
                .Add(New FieldMapping("ClinicName", "ClinicName", False, "String", DataType.nvarchar, 50))
                .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.nvarchar, 25))
                .Add(New FieldMapping("GroupTopic", "GroupTopic", False, "String", DataType.nvarchar, 50))
                .Add(New FieldMapping("Language", "Language", False, "String", DataType.nvarchar, 135))
                ' CreateDate carries the CreateAudit role even though the source is a view and no
                ' other audit column is mapped.
                .Add(New FieldMapping("CreateDate", "CreateDate", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateAudit))
                ' IsScheduleKept is typed Boolean on the object side but read from a one-character
                ' nvarchar column named ScheduleKept. MissedAppointmentNotice below is mapped the
                ' same way.
                .Add(New FieldMapping("IsScheduleKept", "ScheduleKept", False, "Boolean", DataType.nvarchar, 1))
                ' FOLLOWUPDATE is the only column name in this mapping written fully in upper
                ' case.
                .Add(New FieldMapping("FollowupDate", "FOLLOWUPDATE", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("FollowupComments", "Followupcomments", False, "String", DataType.nvarchar, 500))
                .Add(New FieldMapping("AppointmentComments", "AppointmentComments", False, "String", DataType.nvarchar, 500))
                .Add(New FieldMapping("MissedAppointmentNotice", "MissedAppointmentNotice", False, "Boolean", DataType.nvarchar, 1))
                .Add(New FieldMapping("ResourceColumn", "ResourceColumn", False, "Int32", DataType.Int, 0))
                .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.nvarchar, 25))
                .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.nvarchar, 25))
                ' MiddleInitial is given size 25, the same as the first and last names.
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.nvarchar, 25))
                .Add(New FieldMapping("LanguagePreferred", "LanguagePreferred", False, "String", DataType.nvarchar, 2))
                ' Prescreeningcomments is the only nvarchar mapping here with size 0.
                .Add(New FieldMapping("Prescreeningcomments", "PrescreeningComments", False, "String", DataType.nvarchar, 0))
                .Add(New FieldMapping("DateOfBirth", "DateOfBirth", False, "Date", DataType.Datetime, 0))
                .Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataType.nvarchar, 20))
            End With

            Return mappings

        End Function

#End Region

End Class
End Namespace
