' Maps rows of the outstanding vendor applications view into list items: vendor identity and
' address, county, phone, status, application dates, WIC contact and a description. GetMappings
' returns a new FieldMappings with seventeen entries. None of them has its Boolean argument set to
' True or carries a FieldTypeEnum value, and no generator is attached.
Namespace Mapping
    Public Class OutstandingApplicationListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "V_OUTSTANDING_VENDOR_APPLICATIONS"
                ' VendorId keeps the 6-character length used for VENDORID in the other vendor
                ' mappings, but here its Boolean argument is False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 6))
                ' Column names are a mix of upper case and mixed case, for example VendorName
                ' beside PHYSICALADDRESS1. Each column name must match the view exactly as
                ' written.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorName", "VendorName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Municipality", "Municipality", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 4))
                ' The property is named CountCd while the column is CountyCd, so code that looks
                ' up the property by name must use CountCd.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountCd", "CountyCd", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "Telephone", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 10))
                ' CurrentStatus is a single character.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CurrentStatus", "CurrentStatus", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' Both application date entries pass a length of 0, as the date entries in the
                ' issuance mappings do.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApplicationSentDate", "ApplicationSentDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApplicationReceivedDate", "ApplicationReceivedDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Datetime, 0))
                ' The contact name parts have different lengths: 20 for the first name, 25 for the
                ' last name, and 20 each for salutation and title.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactFirstName", "WicContactFirstName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactLastName", "WicContactLastName", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactSalutation", "WicContactSalutation", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactTitle", "WicContactTitle", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                ' Description allows 135 characters, the longest field in this mapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "Description", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 135))
            End With
            Return mappings
        End Function
    End Class
End Namespace
