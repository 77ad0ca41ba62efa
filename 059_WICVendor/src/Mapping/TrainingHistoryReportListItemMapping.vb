' Builds a fresh FieldMappings collection that ties each property of a training history report
' list item to a column of the V_TRAINING_HISTORY view, together with the property's type name,
' the database type and a size. Nothing is cached, so each call hands the caller its own
' collection.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping
    Public Class TrainingHistoryReportListItemMapping
        Inherits MappingBase


        ''' <summary>
        ''' Maps the V_TRAINING_HISTORY view. No mapping here carries the key flag.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_TRAINING_HISTORY"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                ' VendorName is also passed in mixed case, unlike the upper-case VENDORID and
                ' address columns around it.
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", db.String, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", db.String, 9))
                ' FiscalYear and DateAttended keep the mixed-case column names as the view spells
                ' them.
                .Add(New FieldMapping("FiscalYear", "FiscalYear", False, "String", db.String, 4))
                ' DateAttended is the only Date entry here and passes 0 as its size, as the Date
                ' entries in TrainingScheduledItemMapping do.
                .Add(New FieldMapping("DateAttended", "DateAttended", False, "Date", db.Date, 0))
                ' Description holds up to 70 characters.
                .Add(New FieldMapping("Description", "Description", False, "String", db.String, 70))
            End With

            Return mappings

        End Function

    End Class
End Namespace
