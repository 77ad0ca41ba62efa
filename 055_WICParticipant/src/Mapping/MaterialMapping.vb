' Maps the MATERIAL table to an Int32 MaterialId, a WicStatus code, a Name of up to 50 characters
' and an Active flag, plus the four audit columns. The class does not inherit MappingBase.
' MaterialId has no ValueGenerator, unlike the ids in MedicalHomeMapping or MedicalClinicMapping.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MaterialMapping

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "MATERIAL"
            ' MaterialId is the one field flagged True, and MaterialContactMapping uses the same
            ' column name, MATERIALID.
            .Add(New FieldMapping("MaterialId", "MATERIALID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0))
            .Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("Name", "NAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 50))
            ' Active is a Boolean property held in a one-character VARCHAR2 column.
            .Add(New FieldMapping("Active", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function
End Class
End Namespace
