' Maps the REBATEAGREEMENTITEM table, pairing the SupplierId, AgreementId, ScheduleId and
' ProductId entries with a per-unit rebate and four audit columns. GetMappings returns a new
' FieldMappings on every call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class RebateAgreementItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "REBATEAGREEMENTITEM"

                ' These four id entries are the only ones here that pass True as the third
                ' argument together with the PrimaryKey field type.
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("AgreementId", "AGREEMENTID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("ScheduleId", "SCHEDULEID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("ProductId", "PRODUCTID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))

                ' RebatePerUnit is the only numeric entry in these mappings given 9 in the sixth
                ' position instead of FieldMapping.Zero, and it has no field type argument.
                .Add(New FieldMapping("RebatePerUnit", "REBATEPERUNIT", False, "Decimal", DataType.Numeric, 9))
                ' The audit entries pass a literal 0 in the sixth position, as the journal entry
                ' mapping does.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function
    End Class
End Namespace
