' Maps V_VENDOR_MONITORING_SUBREPORTITEMS onto a three-field item made of a vendor, its points and
' a violation type description.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorViolationPointsListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VENDOR_MONITORING_SUBREPORTITEMS"
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                ' SanctionPoints here passes length 5 and carries no NullIfZero marking, unlike
                ' the same field in ViolationMapping.
                .Add(New FieldMapping("SanctionPoints", "SanctionPoints", False, "Int32", DataType.Decimal, 5))
                .Add(New FieldMapping("ViolationTypeDescription", "ViolationTypeDescription", False, "String", DataType.String, 135))
            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
