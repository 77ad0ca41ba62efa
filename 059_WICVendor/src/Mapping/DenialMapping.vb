' Maps DENIAL rows, which hold a vendor's final date and first-letter-sent date together with a
' one-character update-record code. GetMappings returns a new FieldMappings on each call. DenialId
' is both flagged True and searchable, and the audit columns follow the shared pattern.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "DenialMapping Class"

Namespace Mapping

Public Class DenialMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "DENIAL"
            ' The size is left blank here rather than 0, unlike the date columns below.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DenialId", "DENIALID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FinalDate", "FINALDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstLetterSentDate", "FIRSTLETTERSENTDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            ' UpdateRecordCode maps to column UPDATERECORD with size 1. The same column appears
            ' elsewhere under other property names: UpdatedRecordCode in DenialReasonMapping and
            ' UpdateRecord in FineMapping. Code that reads it must therefore use each class's own
            ' name.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", , , , 1))
            ' Audit fields follow the shared pattern: 20-character user IDs, date columns ending
            ' in DTTM, and a FieldTypeEnum role tag on each.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))

        End With
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
