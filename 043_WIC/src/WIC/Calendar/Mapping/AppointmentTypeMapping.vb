' Builds the field mapping for the APPOINTMENTTYPE table. It pairs each property with its column,
' a type name and a length, and attaches a stored-procedure value generator to the identifier
' column. GetMappings configures the generator first because the identifier's FieldMapping takes
' it as an argument, then fills the collection and returns it. A new collection and generator are
' built on every call, so callers share nothing.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class AppointmentTypeMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()
            
            ' The generator is set to Mode.Insert and calls GetNextValue with KeyCode
            ' "AppointmentType". AppointmentTypeId is named both as a parameter with an empty
            ' value and as the OutputPropertyName.
            Dim valueGeneratorForAppointmentTypeId As New ValueGenerator
            valueGeneratorForAppointmentTypeId.By = ValueGenerator.Method.StoredProcedure
            valueGeneratorForAppointmentTypeId.Function = "GetNextValue"
            valueGeneratorForAppointmentTypeId.Parameters.Add("KeyCode", "AppointmentType")
            ' The user name is read from the current thread's principal when GetMappings runs, not
            ' when an insert happens. If the returned mappings are kept and reused, they carry the
            ' name of whoever built them.
            valueGeneratorForAppointmentTypeId.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            valueGeneratorForAppointmentTypeId.Parameters.Add("AppointmentTypeId", "")
            valueGeneratorForAppointmentTypeId.On = ValueGenerator.Mode.Insert
            valueGeneratorForAppointmentTypeId.OutputPropertyName = "AppointmentTypeId"

            With mappings
                .TableName = "APPOINTMENTTYPE"
                ' Only this entry passes True as the third argument and a value generator; every
                ' other entry passes False and has no generator.
                .Add(New FieldMapping("AppointmentTypeId", "APPOINTMENTTYPEID", True, "Int32", DataType.Int32, 0, valueGeneratorForAppointmentTypeId))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ShortDescription", "SHORTDESCRIPTION", False, "String", DataType.String, 10))
                ' The IsNoDelete property reads the NODELETE column as a Boolean with length 1.
                .Add(New FieldMapping("IsNoDelete", "NODELETE", False, "Boolean", DataType.Boolean, 1))
                ' These four audit columns are tagged with FieldTypeEnum values instead of a
                ' generator. Their property names CreateUser and ModifyUser differ from the column
                ' names CREATEUSERID and MODIFYUSERID.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("AppointmentReminderInterval", "APPOINTMENTREMINDERINTERVAL", False, "Int32", DataType.Int32, 0))
            End With

            Return mappings
        End Function

    End Class
End Namespace
