' Maps high risk analysis results to the HighRiskAnalysisResults table, with the id produced by a
' GetNextValue value generator keyed by HighRiskAnalysisResults. The generator is configured first
' because its instance is passed into the id's FieldMapping; the mappings object is created and
' filled afterwards. The create user and create date are typed Insert and CreateDate. The modify
' user is marked ReadOnly and the modify date AutoModify.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities

Namespace Mapping
''' <summary>
''' HRM: New object for HighRiskAnalysisResultsMapping
''' </summary>
''' <remarks></remarks>
''' 
Public Class HighRiskAnalysisResultsMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As BPDS.DataAccess.FieldMappings

        Dim valueGenerator As New BPDS.ValueGenerator
        With valueGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.Data
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "HighRiskAnalysisResults")
            ' The current principal's name is read when GetMappings runs, so each call captures
            ' the user of the calling thread at that moment.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("HighRiskAnalysisResultsID", "")
            .On = BPDS.ValueGenerator.Mode.Post
            .OutputPropertyName = "HighRiskAnalysisResultsID"
        End With

        mappings = New BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "HighRiskAnalysisResults"
            .Add(New FieldMapping("HighRiskAnalysisResultsID", "HighRiskAnalysisResultsID", True, "Int", BPDS.DataAccess.DataType.Int32, 0, valueGenerator))
            .Add(New FieldMapping("VendorId", "VendorID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("AnalysisDate", "AnalysisDate", False, "Date", DataType.Date, 0))
            ' HighRiskScore and TipAnalysis are single-character strings, and FiscalYear is four
            ' characters.
            .Add(New FieldMapping("HighRiskScore", "HighRiskScore", False, "String", DataType.String, 1))
            .Add(New FieldMapping("TipAnalysis", "TipAnalysis", False, "String", DataType.String, 1))
            .Add(New FieldMapping("FiscalYear", "FiscalYear", False, "String", DataType.String, 4))
            .Add(New FieldMapping("CreateUserId", "CreateUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Insert))
            .Add(New FieldMapping("CreateDTTM", "CreateDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "ModifyUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("ModifyDTTM", "ModifyDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.AutoModify))
        End With
        Return mappings
    End Function
#End Region
End Class
End Namespace
