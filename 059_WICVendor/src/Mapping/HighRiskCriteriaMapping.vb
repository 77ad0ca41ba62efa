' Maps the HighRiskCriteria table. Each row holds a criterion's name, operator, threshold value,
' factor, tip code, inclusion flag, display order, two descriptions, a value format and a default
' value. The id is marked Identity. No order-by clause is attached, even though a SortOrder column
' is mapped.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
''' <summary>
''' HRM: New object for HighRiskCriteriaMapping
''' </summary>
''' <remarks></remarks>
Public Class HighRiskCriteriaMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "HighRiskCriteria"
            .Add(New FieldMapping("HighRiskCriteriaID", "HighRiskCriteriaID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Identity))
            .Add(New FieldMapping("Name", "Name", False, "String", DataType.String, 100))
            .Add(New FieldMapping("AutoAssign", "AutoAssign", False, "Boolean", DataType.Boolean, 1))
            .Add(New FieldMapping("Operator", "Operator", False, "String", DataType.String, 10))
            ' Value, Factor and DefaultValue are Decimal properties stored with the CurrencyDB
            ' data type. Like the other numeric columns, they are passed length 0.
            .Add(New FieldMapping("Value", "Value", False, "Decimal", DataType.CurrencyDB, 0))
            .Add(New FieldMapping("Tip", "Tip", False, "String", DataType.String, 4))
            .Add(New FieldMapping("Factor", "Factor", False, "Decimal", DataType.CurrencyDB, 0))
            .Add(New FieldMapping("Include", "Include", False, "Boolean", DataType.Boolean, 1))
            .Add(New FieldMapping("SortOrder", "SortOrder", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Description", "Description", False, "String", DataType.String, 1000))
            .Add(New FieldMapping("Description2", "Description2", False, "String", DataType.String, 200))
            .Add(New FieldMapping("ValueFormat", "ValueFormat", False, "String", DataType.String, 20))
            .Add(New FieldMapping("DefaultValue", "DefaultValue", False, "Decimal", DataType.CurrencyDB, 0))
        End With
        Return mappings
    End Function
#End Region
End Class
End Namespace
