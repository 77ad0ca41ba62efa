' Maps the HighRiskCriteriaVendorManualSet table, which pairs a criterion id with a vendor id and
' adds audit columns. HighRiskCriteriaID and VENDORID are both passed True as the third argument.
' In the other mappings that flag is carried by the single id column, so here a row is identified
' by the pair.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
''' <summary>
''' HRM: New object for HighRiskCriteriaVendorMapping
''' </summary>
''' <remarks></remarks>
''' 
Public Class HighRiskCriteriaVendorManualSetMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "HighRiskCriteriaVendorManualSet"
            .Add(New FieldMapping("HighRiskCriteriaID", "HighRiskCriteriaID", True, "Int32", DataType.Int32, 0))
            ' VENDORID, CREATEUSERID and MODIFYUSERID use the upper-case column names as their
            ' property names, while CreateDate and ModifyDate do not.
            .Add(New FieldMapping("VENDORID", "VENDORID", True, "String", BPDS.DataAccess.DataType.String, 6))
            .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.Insert))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.AutoModify))
        End With

        Return mappings
    End Function
#End Region
End Class
End Namespace
