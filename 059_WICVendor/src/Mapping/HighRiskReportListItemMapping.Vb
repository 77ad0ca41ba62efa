Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
Public Class HighRiskReportListItemMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_HIGH_RISK_VENDORS"
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", BPDS.DataAccess.DataType.String, 6))
            .Add(New FieldMapping("TradeName", "TradeName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("PeerGroupCode", "PeerGroupCode", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("PeerGroup", "PeerGroup", False, "String", BPDS.DataAccess.DataType.String, 50))
            .Add(New FieldMapping("HighRiskYearMonth", "HighRiskYearMonth", False, "String", BPDS.DataAccess.DataType.String, 6))
            .Add(New FieldMapping("HighRiskMonth", "HighRiskMonth", False, "String", BPDS.DataAccess.DataType.String, 2))
            .Add(New FieldMapping("HighRiskYear", "HighRiskYear", False, "String", BPDS.DataAccess.DataType.String, 4))
            .Add(New FieldMapping("LoVar", "LoVar", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("HighAvg", "HighAvg", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("HighCost", "HighCost", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("Over10Percent", "Over10Percent", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("FiveDollarOfMax", "FiveDollarOfMax", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("WithIn85Percent", "WithIn85Percent", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("PercentIncrease", "PercentIncrease", False, "String", BPDS.DataAccess.DataType.String, 1))
            .Add(New FieldMapping("VolScore", "VolScore", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("RiskScore", "RiskScore", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("Rank", "Rank", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("Complaints", "Complaints", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("OutSideArea", "OutSideArea", False, "Boolean", BPDS.DataAccess.DataType.String, 1))
        End With

        Return mappings
    End Function
#End Region
End Class
End Namespace
