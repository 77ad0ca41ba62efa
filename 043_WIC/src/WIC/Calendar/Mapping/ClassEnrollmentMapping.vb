' Maps the CLASSENROLLMENT table, linking a state WIC id and household to a class schedule with
' notice, attendance, follow-up and confirmation columns. GetMappings first configures a
' stored-procedure generator for EnrollmentId that runs on insert and passes the machine id. It
' then hands that generator to the identifier's FieldMapping before adding the remaining columns.
' A new collection and generator are built on every call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class ClassEnrollmentMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()
            Dim valueGeneratorForClassEnrollmentId As New ValueGenerator

            valueGeneratorForClassEnrollmentId.By = ValueGenerator.Method.StoredProcedure
            valueGeneratorForClassEnrollmentId.Function = "GetNextClassEnrollmentId"
            ' GetMachineId is called once per GetMappings call and its result is added as a
            ' parameter value. The machine id therefore stays fixed for the life of the returned
            ' mappings.
            valueGeneratorForClassEnrollmentId.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            ' EnrollmentId appears both as a parameter with an empty value and as the
            ' OutputPropertyName, and it is the property given True and the generator below.
            valueGeneratorForClassEnrollmentId.Parameters.Add("EnrollmentId", "")
            valueGeneratorForClassEnrollmentId.On = ValueGenerator.Mode.Insert
            valueGeneratorForClassEnrollmentId.OutputPropertyName = "EnrollmentId"


            With mappings
                .TableName = "CLASSENROLLMENT"
                .Add(New FieldMapping("EnrollmentId", "ENROLLMENTID", True, "Int32", DataType.Int32, 0, valueGeneratorForClassEnrollmentId))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                ' ClassScheduleId passes 9 as its length even though it is Int32.
                .Add(New FieldMapping("ClassScheduleId", "CLASSSCHEDULEID", False, "Int32", DataType.Int32, 9))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                ' These flags are typed Boolean, but their columns are DataType.String with length
                ' 1, as are FollowupCompleted and IsConfirmed below. Conversion between the
                ' one-character column and the Boolean property is not done in this mapping.
                .Add(New FieldMapping("IsQueuedNotice", "QUEUEDNOTICE", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsEnrollmentKept", "ENROLLMENTKEPT", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsMissedNoticeProduced", "MISSEDNOTICEPRODUCED", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                ' The follow-up and confirmation columns carry no FieldTypeEnum tag, unlike the
                ' audit columns above, so nothing in this mapping fills them.
                .Add(New FieldMapping("FollowupDate", "FOLLOWUPDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("FollowupComments", "FOLLOWUPCOMMENTS", False, "String", DataType.String, 500))
                .Add(New FieldMapping("FollowupCompleted", "FOLLOWUPCOMPLETED", False, "Boolean", DataType.String, 1))
                ' The confirmation columns use mixed-case names, and ConfirmedComments and
                ' IsConfirmed read ConfirmedComment and Confirmed, so their property and column
                ' names differ.
                .Add(New FieldMapping("ConfirmedDate", "ConfirmedDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ConfirmedComments", "ConfirmedComment", False, "String", DataType.String, 500))
                .Add(New FieldMapping("IsConfirmed", "Confirmed", False, "Boolean", DataType.String, 1))
            End With

            Return mappings
        End Function

    End Class
End Namespace
