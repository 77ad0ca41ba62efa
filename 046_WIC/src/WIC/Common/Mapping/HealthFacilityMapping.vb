' Maps a health-facility object onto HEALTHFACILITY. Unlike most sibling mappings, it attaches a
' ValueGenerator to the key, so the key's value comes from a stored procedure at insert time. The
' generator is built inside GetMappings, so each call creates a new one and reads the current
' thread principal's name at that moment.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class HealthFacilityMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            ' The generator calls the GetNextValue stored procedure with keycode "HealthFacility"
            ' only on Insert. It writes the result back into the property named by
            ' OutputPropertyName.
            Dim healthfacilityvg As New ValueGenerator()
            healthfacilityvg.By = ValueGenerator.Method.StoredProcedure
            healthfacilityvg.Function = "GetNextValue"
            healthfacilityvg.Parameters.Add("keycode", "HealthFacility")
            ' The user name is read once here and stored as a parameter value. Mappings built
            ' under one principal therefore keep that name even if the thread's principal changes
            ' before the insert runs.
            healthfacilityvg.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            ' HealthFacilityId is passed as an empty string. The same name is set as
            ' OutputPropertyName below, which is where the generated value is written.
            healthfacilityvg.Parameters.Add("HealthFacilityId", "")
            healthfacilityvg.On = ValueGenerator.Mode.Insert
            healthfacilityvg.OutputPropertyName = "HealthFacilityId"

            With mappings
                .TableName = "HEALTHFACILITY"

                ' The generator is passed in the position where other fields pass a FieldTypeEnum
                ' value, which ties it to the key column.
                .Add(New FieldMapping("HealthFacilityId", "HEALTHFACILITYID", True, GetType(System.Int32).Name, DataType.Number, 0, healthfacilityvg))
                .Add(New FieldMapping("Name", "NAME", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("Address", "ADDRESS", False, GetType(System.String).Name, DataType.Char, 50))
                .Add(New FieldMapping("City", "CITY", False, GetType(System.String).Name, DataType.Char, 16))
                .Add(New FieldMapping("StateCode", "STATECD", False, GetType(System.String).Name, DataType.Char, 2))
                .Add(New FieldMapping("ZipCode", "ZIPCODE", False, GetType(System.String).Name, DataType.Char, 9))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, _
                                        FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, _
                                        FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, _
                                        FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, _
                                        FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings

        End Function

    End Class
End Namespace
