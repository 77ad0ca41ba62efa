' Maps a vendor rescission onto the VENDORRESCISSION table: the date, the amount, the staff member
' as a 20-character string, a note of up to 4000 characters and the audit columns. RESCISSIONID is
' the only column passed True in the third argument. The audit date properties are named
' CreateDttm and ModifyDttm after their columns, whereas the other mappings use CreateDate and
' ModifyDate.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class RescissionMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "VENDORRESCISSION"

                ' The property is spelled RescissionID with a capital D, so code that refers to it
                ' by name must use that exact spelling.
                .Add(New FieldMapping("RescissionID", "RESCISSIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("RescissionDate", "RESCISSIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("RescissionAmount", "RESCISSIONAMOUNT", False, "Decimal", DataType.Decimal, 0))
                .Add(New FieldMapping("StaffMember", "STAFFMEMBER", False, "String", DataType.String, 20))
                .Add(New FieldMapping("Note", "NOTE", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
