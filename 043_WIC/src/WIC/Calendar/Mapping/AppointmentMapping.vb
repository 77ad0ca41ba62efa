' Defines how an appointment object maps onto the APPOINTMENT table. It gives the column, type and
' size for each property, a stored-procedure generator that supplies AppointmentId on insert, and
' a default sort. GetMappings builds the generator first and passes it into the AppointmentId
' mapping. It then adds the remaining columns and finally attaches the OrderbyClause. Each call
' creates new mappings, generator and sort objects and reads the machine id at that moment.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace WIC.Calendar.Mapping

    Public Class AppointmentMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region " Methods "

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            Dim order As New DRALENIA.BPDS.DataAccess.OrderbyClause

            ' The generator runs the GetNextAppointmentId procedure in Insert mode. Its result
            ' goes to the property named by OutputPropertyName, which equals the first argument of
            ' the AppointmentId mapping it is attached to.
            Dim generator As New DRALENIA.BPDS.ValueGenerator

            generator.By = DRALENIA.BPDS.ValueGenerator.Method.Procedure
            generator.Function = "GetNextAppointmentId"
            ' GetMachineId is called while the mappings are built, not when an insert runs. The
            ' parameter value stays fixed for the life of this FieldMappings instance.
            generator.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            ' Empty placeholder for the procedure's AppointmentId parameter, named the same as
            ' OutputPropertyName.
            generator.Parameters.Add("AppointmentId", "")
            generator.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            generator.OutputPropertyName = "AppointmentId"

            With mappings
                .TableName = "APPOINTMENT"
                ' Only this generated key passes True as the third argument, and it takes the
                ' generator in place of a field type.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentId", "APPOINTMENTID", True, "Int32", DataType.Decimal, 0, generator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                ' The ClinicId property is stored in SERVICESITEID, and ApptDate below is stored
                ' in APPOINTMENTDATE. Column-level queries must use those column names, not the
                ' property names.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApptDate", "APPOINTMENTDATE", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentTime", "APPOINTMENTTIME", False, "String", DataType.String, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentTypeId", "APPOINTMENTTYPEID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ResourceId", "APPOINTMENTRESOURCEID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Duration", "DURATION", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                ' Boolean flags in this table use one-character String columns. The one exception
                ' is IsFollowUpComplete, which uses DataType.Byte.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsNoticeQueued", "QUEUEDNOTICE", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WasApptKept", "APPOINTMENTKEPT", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WasMissedNoticeProduced", "MISSEDNOTICEPRODUCED", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ResourceColumn", "RESOURCECOLUMN", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsConfirmed", "CONFIRMED", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConfirmedDate", "ConfirmedDate", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ConfirmedComment", "ConfirmedComment", False, "String", DataType.String, 500))
                ' The four audit columns carry the Create, Hidden, Modify and ReadOnly field
                ' types, setting them apart from the ordinary data columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.[ReadOnly]))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpDate", "FOLLOWUPDATE", False, "Date", DataType.DateTime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsFollowUpComplete", "FOLLOWUPCOMPLETED", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpComments", "FOLLOWUPCOMMENT", False, "String", DataType.String, 500))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Comments", "Comments", False, "String", DataType.String, 500))

                ' Sort keys are property names (ApptDate, not APPOINTMENTDATE). Rows order by
                ' date, then time, then ResourceId, so two appointments at the same date and time
                ' with resources 2 and 5 list resource 2 first. AppointmentTime is a String, so
                ' times compare as text.
                order.Add("ApptDate", SortDirection.Ascending)
                order.Add("AppointmentTime", SortDirection.Ascending)
                order.Add("ResourceId", SortDirection.Ascending)

                .OrderBy = order
            End With

            Return mappings

        End Function

#End Region

    End Class

End Namespace
