' Maps rows of V_OUTSTANDINGSETS onto a food instrument set list item. Each row carries the set's
' id, the member's state WIC id and name, a serial number and the delivery system type. It also
' carries the use, issue, void, loss, theft, PrintedFDTU and payment dates. GetMappings builds a
' new FieldMappings on each call and sets no sort order.
Imports WIC.FoodInstruments.Components
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class FoodInstrumentSetListItemMapping
    Inherits MappingBase

#Region " Map "

    Public Shared Function GetMappings() As FieldMappings
        Dim fiMaps As New FieldMappings


        With fiMaps
            .TableName = "V_OUTSTANDINGSETS"


            .Add(New FieldMapping("FirstUseDate", "FirstUseDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("VoidedDate", "VoidedDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ReportedStolenDate", "ReportedStolenDate", False, "Date", DataType.DateTime, 0))
            ' Defect 7919
            .Add(New FieldMapping("ReportedLostDate", "ReportedLostDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("LastUseDate", "LastUseDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("IssuedDate", "IssuedDate", False, "Date", DataType.DateTime, 0))

            .Add(New FieldMapping("StateWicId", "StateWICID", False, "String", DataType.String, 8))
            ' FoodInstrumentSetId is tagged Numeric but, like every other entry here, is not
            ' flagged as key.
            .Add(New FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))

            .Add(New FieldMapping("MemberName", "MemberName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DataType.String, 10))
            ' ParticipationDate is held as a string of up to 8 characters, not as a date, so
            ' callers receive it as text.
            .Add(New FieldMapping("ParticipationDate", "ParticipationDate", False, "String", DataType.String, 8))
            .Add(New FieldMapping("DeliverySystemType", "DeliverySystemType", False, "String", DataType.String, 1))
            .Add(New FieldMapping("PrintedFDTU", "PRINTEDFDTU", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("PaidDate", "PAIDDATE", False, "Date", DataType.DateTime, 0))

        End With
        Return fiMaps
    End Function

#End Region
End Class
End Namespace
