' Maps a vendor reinstatement onto the REINSTATE table: the vendor, the reinstatement date, a
' one-character update code and the four audit columns. REINSTATEID is the only column passed True
' in the third argument, and it is also tagged Nullable, following the same pattern as
' ProbationMapping and RescissionMapping.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class ReinstateMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "REINSTATE"

                .Add(New FieldMapping("ReinstateId", "REINSTATEID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("ReinstateDate", "REINSTATEDATE", False, "Date", DataType.DateTime, 0))
                ' Exposed here as a String code, while ProbationMapping maps the same column name
                ' as a Boolean.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return mappings
        End Function

    End Class

End Namespace
