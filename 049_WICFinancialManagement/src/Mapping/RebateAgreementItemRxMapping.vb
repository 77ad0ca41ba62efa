' Maps REBATEAGREEMENTITEMRX, which repeats the four id columns of the rebate agreement item
' mapping, adds DistributionItemId, and ends with the same four audit columns. GetMappings builds
' a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class RebateAgreementItemRxMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "REBATEAGREEMENTITEMRX"

                ' All five id entries pass True as the third argument and the PrimaryKey field
                ' type. Apart from the audit columns there is no other field, so a row holds
                ' nothing beyond its ids and audit data.
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("AgreementId", "AGREEMENTID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("ScheduleId", "SCHEDULEID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("ProductId", "PRODUCTID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                ' DistributionItemId is the one key column this mapping adds to the four shared
                ' with the rebate agreement item mapping.
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))

                ' The audit entries use the same property names, lengths and literal 0 as the
                ' rebate agreement item mapping.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function
    End Class
End Namespace
