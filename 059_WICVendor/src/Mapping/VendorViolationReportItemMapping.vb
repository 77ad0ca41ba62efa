' Maps V_VENDOR_VIOLATIONS_REPORTITEMS onto a violation report row, built as a fresh FieldMappings
' on each GetMappings call. No entry has the third argument True or any FieldTypeEnum marking.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorViolationReportItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VENDOR_VIOLATIONS_REPORTITEMS"

                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
                .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Classification", "CLASSIFICATION", False, "String", DataType.String, 1))
                ' The property is ViolationTypeCode but the column is VIOLATIONTYPEID, the same
                ' pairing that ViolationMapping uses.
                .Add(New FieldMapping("ViolationTypeCode", "VIOLATIONTYPEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("OccurredDate", "OCCURREDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("EventActivity", "EVENTDESC", False, "String", DataType.String, 135))
                .Add(New FieldMapping("FineAssessed", "FINEASSESSED", False, "Decimal", DataType.Decimal, 0))
                ' SanctionPoints is not marked NullIfZero here, although ViolationMapping marks
                ' the same column that way.
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", DataType.Decimal, 0))
            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
