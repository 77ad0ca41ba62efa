' Builds the mapping between vendor contract history objects and the VENDORCONTRACTHISTORY table,
' returning a new FieldMappings list on each call. Each FieldMapping pairs a property name with a
' column name, a type name, a DataType and a length, and some also carry a FieldTypeEnum value.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorContractHistoryMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings
            Dim VgenForCertificationId As ValueGenerator
            VgenForCertificationId = New ValueGenerator()

            With m

                .TableName = "VENDORCONTRACTHISTORY"

                ' VendorContractHistoryId is the only field flagged True in the third argument,
                ' and it alone is tagged NotPersistabled.
                .Add(New FieldMapping("VendorContractHistoryId", "VENDORCONTRACTHISTORYID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NotPersistabled))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("EndDate", "ENDDATE", False, "Date", DataType.DateTime, 0))
                ' The four audit fields take the CreateUserId, CreateDateTime, ModifyUserId and
                ' ModifyDateTime kinds instead of being plain data mappings.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))

            End With

            Return m
        End Function

    End Class
End Namespace
