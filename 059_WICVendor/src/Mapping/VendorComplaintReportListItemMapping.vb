' Maps the V_VENDOR_COMPLAINT view to complaint report list items, where each property name equals
' its mixed-case column name. No field is flagged True in the third argument. Each call builds and
' returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorComplaintReportListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "V_VENDOR_COMPLAINT"

            .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
            .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("WicContactTitle", "WicContactTitle", False, "String", DataType.String, 20))
            .Add(New FieldMapping("WicContactFirstName", "WicContactFirstName", False, "String", DataType.String, 20))
            .Add(New FieldMapping("WicContactLastName", "WicContactLastName", False, "String", DataType.String, 25))
            .Add(New FieldMapping("WicContactSalutation", "WicContactSalutation", False, "String", DataType.String, 20))
            .Add(New FieldMapping("StaffName", "StaffName", False, "String", DataType.String, 10))

            ' ComplaintId and ComplaintTypeId are tagged Identity, although neither is flagged
            ' True. They are the only Identity tags in these files.
            .Add(New FieldMapping("ComplaintId", "ComplaintId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Identity))
            .Add(New FieldMapping("ComplaintTypeId", "ComplaintTypeId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Identity))
            .Add(New FieldMapping("ComplaintTypeDescription", "ComplaintTypeDescription", False, "String", DataType.String, 60))

            .Add(New FieldMapping("ReceivedDate", "ReceivedDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ResolvedDate", "ResolvedDate", False, "Date", DataType.DateTime, 0))

            ' ComplaintResolved is a Boolean property over a one-character string column, the same
            ' pairing as IsPrimaryAgency in VendorAgencyMapping.
            .Add(New FieldMapping("ComplaintResolved", "ComplaintResolved", False, "Boolean", DataType.String, 1))

            ' FollowupAction allows 135 characters, the same width as RejectionReason in the
            ' billing statement mapping.
            .Add(New FieldMapping("FollowupAction", "FollowupAction", False, "String", DataType.String, 135))
            .Add(New FieldMapping("FollowupDate", "FollowupDate", False, "Date", DataType.DateTime, 0))
        End With

        Return mapping
    End Function

End Class
End Namespace
