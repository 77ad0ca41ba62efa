' Maps probation reasons onto PROBATIONREASON, where PROBATIONID and REASONCODE are both passed
' True in the third argument and no audit columns are mapped.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class ProbationReasonMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "PROBATIONREASON"

                ' Same column, type and tags as the ProbationId mapping in ProbationMapping.
                .Add(New FieldMapping("ProbationId", "PROBATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("ReasonCode", "REASONCODE", True, "String", DataType.String, 3))
                .Add(New FieldMapping("IsUpdateRecord", "UPDATERECORD", False, "Boolean", DataType.String, 1))

            End With

            Return mappings
        End Function

    End Class

End Namespace
