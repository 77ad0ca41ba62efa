' Builds the table and column description for InterviewAgencyRiskFactor. Each FieldMapping pairs a
' property name with a column name, a .NET type name and a database type, and the audit columns
' are tagged with their FieldTypeEnum role.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class InterviewAgencyRiskFactorMapping
    Inherits MappingBase

#Region "Methods"

    Public Shared Function GetMappings() As FieldMappings
        Dim Mappings As New FieldMappings

        With Mappings
            .TableName = "InterviewAgencyRiskFactor"

            ' The five ID fields pass True as the third argument, while the four audit fields pass
            ' False.
            .Add(New FieldMapping("InterviewAgencyID", "InterviewAgencyID", True, "Int32", DataType.Int))
            .Add(New FieldMapping("InterviewID", "InterviewID", True, "Int32", DataType.Int))
            .Add(New FieldMapping("InterviewQuestionID", "InterviewQuestionID", True, "Int32", DataType.Int))
            .Add(New FieldMapping("InterviewAnswerID", "InterviewAnswerID", True, "Int32", DataType.Int))
            .Add(New FieldMapping("RiskFactorID", "RiskFactorID", True, "String", DataType.Char, 6))
            .Add(New FieldMapping("CreateUserID", "CreateUserID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create_User))
            ' The date properties map to differently named columns, CreateDtTm and ModifyDtTm, so
            ' object and table names differ here.
            .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.Create_Date))
            .Add(New FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify_User))
            .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.Modify_Date))
        End With

        Return Mappings

    End Function

#End Region

End Class

End Namespace
