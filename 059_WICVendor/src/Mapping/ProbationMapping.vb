' Maps a probation record onto the PROBATION table: a vendor, a start and end date, an update flag
' and the four audit columns. PROBATIONID is the only column passed True in the third argument,
' and it is also tagged Nullable. The audit properties here are CreateUser and ModifyUser, without
' the Id suffix that other mappings use for the same columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class ProbationMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "PROBATION"

                .Add(New FieldMapping("ProbationId", "PROBATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("EndDate", "ENDDATE", False, "Date", DataType.DateTime, 0))
                ' A Boolean property over a one-character UPDATERECORD column, whereas several
                ' other mappings expose that column as a String.
                .Add(New FieldMapping("IsUpdateRecord", "UPDATERECORD", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return mappings
        End Function

    End Class

End Namespace
