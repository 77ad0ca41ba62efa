' Maps the link table FOODINSTRUMENTTYPEWICSTATUS, which records which WIC status codes go with
' which food instrument type, along with the four audit columns. No value generator is used, so
' every value comes from the object.
Imports DRALENIA

Namespace Mapping
Public Class FoodInstrumentTypeWicStatusMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "FOODINSTRUMENTTYPEWICSTATUS"
            ' This entry and WicStatusCode both pass True, so the pair of type and status
            ' identifies a row.
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentType", "FOODINSTRUMENTTYPE", True, "String", BPDS.DataAccess.DataType.VarChar, 5))
            ' The status code here is one character long.
            .Add(New BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", True, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With

        Return mappings
    End Function

End Class
End Namespace
