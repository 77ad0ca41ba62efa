' Builds the field map that reads appointment list rows from the V_Schedules source into
' properties. Each entry pairs a property name with a column name, a .NET type name, a DataType
' and a size. GetMappings is the only member: each call creates, fills and returns a new
' FieldMappings, with no value generator or sort order attached. Several properties read columns
' with a different name, such as AppointmentId from Id and the Agency address fields from the
' Clinic columns, so a rename must change the right argument.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace WIC.Calendar.Mapping

    Public Class AppointmentListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region " Methods "


        ''' <summary>
        ''' Shared and stateless. Every call returns a freshly built FieldMappings, so changes a
        ''' caller makes to the returned set do not reach later calls.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                ' Names a source other than the APPOINTMENT table used by AppointmentMapping, so
                ' column names here follow V_Schedules, such as ScheduleDate and TypeId.
                .TableName = "V_Schedules"
                ' The arguments run: property name, column name, a flag that is False throughout
                ' this file, .NET type name, DataType, and a size. The size is the string length
                ' for String columns (3 here) and 0 for Decimal and DateTime columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                ' Int32 properties are paired with DataType.Decimal columns. The Id column
                ' surfaces as the property AppointmentId, so code using the property name never
                ' sees "Id".
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentId", "Id", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentDate", "ScheduleDate", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentTime", "ScheduleTime", False, "String", DataType.String, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentTypeId", "TypeId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TypeDescription", "TypeDescription", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Duration", "Duration", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentResourceId", "AppointmentResourceId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ResourceName", "ResourceName", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "ClinicId", False, "String", DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", "ClinicName", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberName", "MemberName", False, "String", DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WicStatusCode", False, "String", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WicStatus", False, "String", DataType.String, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Language", "Language", False, "String", DataType.String, 135))
                ' Unlike the other date fields in this file, CreateDate carries
                ' FieldTypeEnum.Hidden.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDate", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpDate", "FOLLOWUPDATE", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpComments", "Followupcomments", False, "String", DataType.String, 500))
                ' HIGHRISK and the flags after it are Boolean properties over one-byte columns,
                ' while CONFIRMED below is a one-character String column. When adding a flag,
                ' match its DataType to how its column stores it.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsHighRisk", "HIGHRISK", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsQueued", "QUEUEDNOTICE", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsMissedNoticeProduced", "MISSEDNOTICEPRODUCED", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsAppointmentKept", "ScheduleKept", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GroupTopic", "GroupTopic", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PrescreeningComments", "PrescreeningComments", False, "String", DataType.String, 200))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LanguagePreferred", "LanguagePreferred", False, "String", DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsConfirmed", "CONFIRMED", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConfirmedDate", "ConfirmedDate", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConfirmedComment", "ConfirmedComment", False, "String", DataType.String, 500))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentReminderDate", "AppointmentReminderDate", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicEmail", "ClinicEmail", False, "String", DataType.String, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberEmail", "MemberEmail", False, "String", DataType.String, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberAddress", "MemberAddress", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberCity", "MemberCity", False, "String", DataType.String, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberState", "MemberState", False, "String", DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MemberZip", "MemberZip", False, "String", DataType.String, 9))
                ' The four Agency address properties and Telephone all read Clinic columns. The
                ' property prefix and the column prefix differ on purpose in the mapping, so code
                ' using the property name must not search for an Agency column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyAddress", "ClinicAddress", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyCity", "ClinicCity", False, "String", DataType.String, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyState", "ClinicState", False, "String", DataType.String, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyZip", "ClinicZip", False, "String", DataType.String, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "ClinicPhone", False, "String", DataType.String, 20))
            End With

            Return mappings

        End Function

#End Region

    End Class


End Namespace
