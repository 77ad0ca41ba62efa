' Maps rows of the V_TERMINATED_VENDORS source onto a terminated vendor list item. No entry is
' passed True in the third argument and none has a field kind, so this mapping has no key or audit
' fields.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class TerminatedVendorMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_TERMINATED_VENDORS"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", db.String, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", db.String, 9))
                ' Property TerminatedDate and column TerminationDate differ in spelling, so both
                ' sides must be kept in step.
                .Add(New FieldMapping("TerminatedDate", "TerminationDate", False, "Date", db.Date, 0))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", db.String, 50))
            End With

            Return mappings

        End Function

    End Class

End Namespace
