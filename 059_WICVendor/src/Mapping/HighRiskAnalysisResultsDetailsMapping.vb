' Maps rows of the HighRiskAnalysisResultsDetails table. Its HighRiskAnalysisResultsID column has
' the same name as the id column mapped by HighRiskAnalysisResultsMapping. AutoAssign, Operator,
' Value, Factor and Include carry the same names, types and lengths as in HighRiskCriteriaMapping,
' and RiskScore is added.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
''' <summary>
''' HRM: New object for HighRiskAnalysisResultsDetailsMapping
''' </summary>
''' <remarks></remarks>
''' 
Public Class HighRiskAnalysisResultsDetailsMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "HighRiskAnalysisResultsDetails"
            ' The id is marked Identity, so unlike HighRiskAnalysisResultsID it has no value
            ' generator attached.
            .Add(New FieldMapping("HighRiskAnalysisResultsDetailsID", "HighRiskAnalysisResultsDetailsID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Identity))
            .Add(New FieldMapping("HighRiskAnalysisResultsID", "HighRiskAnalysisResultsID", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("AutoAssign", "AutoAssign", False, "Boolean", DataType.Boolean, 1))
            .Add(New FieldMapping("Operator", "Operator", False, "String", DataType.String, 10))
            .Add(New FieldMapping("Value", "Value", False, "Decimal", DataType.CurrencyDB, 0))
            .Add(New FieldMapping("Factor", "Factor", False, "Decimal", DataType.CurrencyDB, 0))
            .Add(New FieldMapping("Include", "Include", False, "Boolean", DataType.Boolean, 1))
            .Add(New FieldMapping("RiskScore", "RiskScore", False, "Decimal", DataType.CurrencyDB, 0))
        End With

        Return mappings
    End Function
#End Region
End Class
End Namespace
