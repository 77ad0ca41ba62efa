' Describes how rows of the distribution history view V_DIRECTDIST_VIEW_DIST_HISTORY are read.
' GetMappings builds a fresh set on each call, holding five fields: the brand item, units and
' price fields used by the brand food item mapping, plus a distribution date.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Public Class DistributionHistoryMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim FixedMapping As New FieldMappings
        Dim orderBy As New OrderbyClause
        With FixedMapping
            .TableName = "V_DIRECTDIST_VIEW_DIST_HISTORY"
            'Brand Name and Food Item
            .Add(New FieldMapping("BrandFoodItem", "BRANDFOODITEM", False, GetType(String).Name, DataType.String, 8))
            'Distribution Date
            .Add(New FieldMapping("DistributionDate", "DISTRIBUTIONDATE", False, "Date", DataType.Datetime, 0))
            'Units
            .Add(New FieldMapping("Units", "UNITS", False, GetType(Int16).Name, DataType.Datetime, 3))
            'Unit Price
            .Add(New FieldMapping("UnitPrice", "UNITPRICE", False, GetType(Decimal).Name, DataType.Datetime, 5))
            'Total Price
            .Add(New FieldMapping("TotalPrice", "TOTALPRICE", False, GetType(Decimal).Name, DataType.Datetime, 5))
        End With
        Return FixedMapping
    End Function
End Class
