' Builds the mapping between sanction records and the SANCTION table. It covers a SanctionId key,
' the vendor, occurrence date, type, assessed amount and user, then the audit columns, then the
' federal, points and days fields. Each call returns a new FieldMappings. Because the Shared
' Shadows member is picked by the class named, it must be called as SanctionMapping.GetMappings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
    Public Class SanctionMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "SANCTION"

                'Key fields
                .Add(New FieldMapping("SanctionId", "SANCTIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("OccurredDate", "OCCURREDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("Type", "TYPE", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AmountAssessed", "AMOUNTASSESSED", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                ' USERID is a plain String with no field type tag, so it is kept apart from the
                ' audit columns tagged CreateUserId and ModifyUserId.
                .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))

                ' The property is named UpdateRecord here rather than UpdateRecordCode, as in the
                ' other mappings of this document, even though the column is the same
                ' UPDATERECORD.
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))

                .Add(New FieldMapping("Federal", "FEDERAL", False, "String", DataType.String, 1))
                ' Points and Days are Int32 properties over Decimal columns and, like SanctionId
                ' and AmountAssessed, carry the ForeignKey tag.
                .Add(New FieldMapping("Points", "POINTS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("Days", "DAYS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
            End With

            Return mapping
        End Function

    End Class
End Namespace
