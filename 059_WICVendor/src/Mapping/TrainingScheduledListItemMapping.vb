' Maps rows of V_VENDOR_TRAINING_SCHEDULED_ITEMS onto a scheduled training list item that joins
' training data with the vendor trade name and address. GetMappings builds a new FieldMappings on
' each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class TrainingScheduledListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_VENDOR_TRAINING_SCHEDULED_ITEMS"
                ' TrainingId is passed False and tagged ReadOnly rather than AutoNumber.
                .Add(New FieldMapping("TrainingId", "TrainingId", False, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.ReadOnly))
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", db.String, 6))
                .Add(New FieldMapping("TrainingType", "TrainingType", False, "String", db.String, 1))
                .Add(New FieldMapping("ScheduledDate", "DateScheduled", False, "Date", db.Date, 0))
                ' VendorName is filled from the TradeName column.
                .Add(New FieldMapping("VendorName", "TradeName", False, "String", db.String, 50))
                .Add(New FieldMapping("Status", "Status", False, "String", db.String, 1))
                ' Property PhyicalAddress is filled from PhysicalAddress1 alone.
                .Add(New FieldMapping("PhyicalAddress", "PhysicalAddress1", False, "String", db.String, 50))
            End With

            Return mappings

        End Function

    End Class

End Namespace
