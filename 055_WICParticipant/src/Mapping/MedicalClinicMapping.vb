' Maps the full MEDICALCLINIC row, including the audit columns, and fills MedicalClinicId on
' insert from the SQL function GetNextValue keyed by MedicalClinic. The generator is built before
' the mappings and passed into the id mapping, so one FieldMappings carries both the column layout
' and the way new ids are obtained. MedicalClinicGridMapping maps the same table with a subset of
' these fields.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MedicalClinicMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        Dim idGenerator As New DRALENIA.BPDS.ValueGenerator
        With idGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.SQL
            .Function = "GetNextValue"
            .Parameters.Add("KeyCode", "MedicalClinic")
            ' The user name is read from the current thread's principal at the moment GetMappings
            ' runs, not when a row is later written.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("MedicalClinicId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            ' OutputPropertyName, the MedicalClinicId parameter above and the id mapping below
            ' share one name and must be renamed together.
            .OutputPropertyName = "MedicalClinicId"
        End With

        With mappings
            .TableName = "MEDICALCLINIC"
            .Add(New FieldMapping("MedicalClinicId", "MedicalClinicId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, idGenerator))
            ' Name, agency and active columns give no length and use the shorter overload, as in
            ' the grid mapping.
            .Add(New FieldMapping("MedicalClinicName", "MedicalClinicName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            .Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function
End Class
End Namespace
