' Builds the FieldMappings for the VendorFine table, which records a fine's date, the amount
' assessed and the staff member for a vendor, together with audit columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace Mapping
    Public Class VendorFineMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VendorFine"

                ' FineID is the field flagged True; it is marked ReferenceOnly, not
                ' NotPersistabled as the ids in most sibling mappings are.
                .Add(New FieldMapping("FineID", "FINEID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReferenceOnly))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("FineDate", "FINEDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("FineAssessed", "FINEASSESSED", False, "Decimal", DataType.Decimal, 0))
                .Add(New FieldMapping("StaffMember", "STAFFMEMBER", False, "String", DataType.String, 20))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                ' The audit properties are named CreateDttm and ModifyDttm rather than CreateDate
                ' and ModifyDate, so code shared across these entities cannot rely on a single
                ' property name.
                .Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))

            End With

            Return m
        End Function

    End Class


End Namespace
