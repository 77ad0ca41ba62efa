' Maps VIOLATION table rows onto a violation object. GetMappings builds a new FieldMappings on
' each call with the table name, a numeric identifier, the violation details and four audit
' columns marked for the creating and updating user and date. Several property names differ from
' their columns, so the pairs below, not the names, decide which column each property reads.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class ViolationMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "VIOLATION"
                ' VIOLATIONID is the only entry with the third argument True, and it is also
                ' marked NullIfZero.
                .Add(New FieldMapping("ViolationId", "VIOLATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("Category", "CATEGORY", False, "String", DataType.String, 20))
                .Add(New FieldMapping("ViolationTypeCode", "VIOLATIONTYPEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("IdentifiedDate", "IDENTIFIEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("OccurredDate", "OCCURREDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("MonitoringArea", "MONITORINGAREA", False, "String", DataType.String, 1))
                ' VIOLATIONSOURCE is declared as 4000 characters, far wider than any other string
                ' in these mappings.
                .Add(New FieldMapping("ViolationSource", "VIOLATIONSOURCE", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                ' SerialNumber reads SERIALNO and ExpirationDate reads APPLYUPTO.
                ' ViolationSummaryListItemMapping reads the same ApplyUpTo column into ExpireDate.
                .Add(New FieldMapping("SerialNumber", "SERIALNO", False, "String", DataType.String, 8))
                .Add(New FieldMapping("ExpirationDate", "APPLYUPTO", False, "Date", DataType.DateTime, 0))
                ' USERID is a plain column with no marking, separate from the CreateByUser and
                ' UpdateByUser entries below it.
                .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateByUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateByDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateByUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateByDate))


            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
