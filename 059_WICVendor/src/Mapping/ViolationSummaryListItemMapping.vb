' Maps V_VIOLATION_SUMMARY onto a summary list item that pairs a vendor and agency with a
' violation's points, description and dates. A new FieldMappings is built on each call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class ViolationSummaryListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VIOLATION_SUMMARY"
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                ' Marked NullIfZero, matching the SanctionPoints entry in ViolationMapping.
                .Add(New FieldMapping("SanctionPoints", "SanctionPoints", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("ViolationDescription", "ViolationDescription", False, "String", DataType.String, 135))
                ' Two properties are renamed here: AssignedDate reads OccurredDate, and ExpireDate
                ' reads ApplyUpTo.
                .Add(New FieldMapping("AssignedDate", "OccurredDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ExpireDate", "ApplyUpTo", False, "Date", DataType.DateTime, 0))
            End With

            Return MyFieldMappings
        End Function

    End Class
End Namespace
