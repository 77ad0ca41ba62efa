Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
Public Class HearingMapping
    Inherits MappingBase
#Region "Methods"

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "HEARING"
            .Add(New FieldMapping("HearingId", "HEARINGID", True, "Int32", DataType.Int32, 10))
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", BPDS.DataAccess.DataType.String, 6))
            .Add(New FieldMapping("Rescheduled", "RESCHEDULED", False, "String", DataType.String, 1))
            .Add(New FieldMapping("HearingDate", "HEARINGDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Insert))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.AutoModify))
        End With

        Return mappings
    End Function

#End Region

End Class
End Namespace
