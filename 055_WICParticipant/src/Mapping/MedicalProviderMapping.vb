' Maps the full MedicalProvider row and takes MedicalProviderId on insert from GetNextValue keyed
' by MedicalProvider, following the same pattern as MedicalClinicMapping. The generator carries
' the current user's name and uses MedicalProviderId as both a parameter name and its output
' property. It is attached to the id mapping, the only field flagged True.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MedicalProviderMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        Dim idGenerator As New DRALENIA.BPDS.ValueGenerator
        With idGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.SQL
            .Function = "GetNextValue"
            .Parameters.Add("KeyCode", "MedicalProvider")
            ' Identity.Name is read when this line runs, so mappings built under one principal
            ' keep that user's name.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("MedicalProviderId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "MedicalProviderId"
        End With

        With mappings
            .TableName = "MedicalProvider"
            ' Passing idGenerator as the last argument is what links the insert-time GetNextValue
            ' call to this column.
            .Add(New FieldMapping("MedicalProviderId", "MedicalProviderId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, idGenerator))
            .Add(New FieldMapping("MedicalProviderName", "MedicalProviderName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            .Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            ' IsActive is a Boolean held in the VARCHAR2 column ACTIVE, given without a length
            ' like the name and agency columns.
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
