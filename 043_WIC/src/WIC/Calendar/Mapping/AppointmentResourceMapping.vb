' Maps appointment resource objects onto the APPOINTMENTRESOURCE table and supplies new
' AppointmentResourceId values on insert through the GetNextValue procedure. GetMappings builds
' the generator and hands it to the id mapping. It then adds the name, level, flag, audit and
' sort-order columns to a new FieldMappings, which it returns.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess
Imports System.Threading

#End Region

Namespace WIC.Calendar.Mapping

    Public Class AppointmentResourceMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region " Methods "

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            Dim generator As New DRALENIA.BPDS.ValueGenerator()

            ' Retrieving the next id just to keep AppointmentResourceId as
            ' a primary KEY. A better approach would be to make the AppointmentResourceId
            ' a separate column just to keep as identity to modify the resource columns
            generator.By = DRALENIA.BPDS.ValueGenerator.Method.Procedure
            generator.Function = "GetNextValue"
            generator.Parameters.Add("KeyCode", "AppointmentResource")
            ' The current thread's principal name is read when GetMappings runs. The value passed
            ' is the identity of the calling thread at build time, not at insert time.
            generator.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            ' Empty placeholder for the output parameter, named the same as OutputPropertyName.
            generator.Parameters.Add("AppointmentResourceId", "")
            generator.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            generator.OutputPropertyName = "AppointmentResourceId"

            With mappings
                .TableName = "APPOINTMENTRESOURCE"
                ' Only this generated key passes True as the third argument. It receives the
                ' generator built above instead of a field type.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AppointmentResourceId", "APPOINTMENTRESOURCEID", True, "Int32", DataType.Decimal, 0, generator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "NAME", False, "String", DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ResourceLevelCode", "RESOURCELEVEL", False, "String", DataType.String, 1))
                ' IsAppointmentsViewable is a one-character String column, while IsNoDelete and
                ' Active use DataType.Byte, so these flags are stored in two different ways.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsAppointmentsViewable", "APPOINTMENTSVIEWABLE", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsNoDelete", "NODELETE", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.Hidden))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ReadOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Active", "ACTIVE", False, "Boolean", DataType.Byte, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SortOrder", "SortOrder", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.PrimaryKey))
            End With

            Return mappings

        End Function

#End Region

    End Class

End Namespace
