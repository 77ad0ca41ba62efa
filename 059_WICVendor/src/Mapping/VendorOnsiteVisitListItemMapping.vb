' Describes how rows of the V_NO_MONITORINGVISIT view map onto onsite-visit list item properties.
' GetMappings builds a new FieldMappings on every call, sets the table name, then adds one
' FieldMapping per property. Each mapping pairs a property name with a column name, a False flag,
' a type name, a DataType and a length.
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
    Public Class VendorOnsiteVisitListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As FieldMappings
            Dim fms As FieldMappings = New FieldMappings
            With fms
                .TableName = "V_NO_MONITORINGVISIT"
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.Char, 6))
                ' Property and column names can differ, as here, where VendorName is filled from
                ' the TradeName column.
                .Add(New FieldMapping("VendorName", "TradeName", False, "String", DataType.Char, 50))
                ' The three date fields pass 0 as length, while Char fields carry their width,
                ' such as 6 for VendorId.
                .Add(New FieldMapping("DateLastOnsiteVisit", "DATELASTONSITEVISIT", False, "Date", DataType.DTTM, 0))
                .Add(New FieldMapping("DateLastVisit", "LASTVISITDATE", False, "Date", DataType.DTTM, 0))
                .Add(New FieldMapping("DateInitContract", "DATEINITCONTRACT", False, "Date", DataType.DTTM, 0))
                .Add(New FieldMapping("Reason", "ReasonCode", False, "String", DataType.Char, 3))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.Char, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.Char, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.Char, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.Char, 9))
                .Add(New FieldMapping("PhysicalStateCode", "PHYSICALSTATECD", False, "String", DataType.Char, 2))
            End With
            Return fms
        End Function
    End Class
End Namespace
