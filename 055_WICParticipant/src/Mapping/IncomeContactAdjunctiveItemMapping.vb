' Maps adjunctive item properties to the table named IncomeContactAdjunctiveItem, which is given
' in mixed case unlike the other table names here. Three entries carry the True flag together:
' StateWicId, ScreenDate and AdjunctiveId. None of them has a generator, so the map itself
' produces none of the three values.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class IncomeContactAdjunctiveItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim adjunctiveMappings As New FieldMappings
        With adjunctiveMappings
            .TableName = "IncomeContactAdjunctiveItem"
            .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", 16, 8))
            .Add(New FieldMapping("ScreenDate", "SCREENDATE", True, "Date", 6, 0))
            .Add(New FieldMapping("AdjunctiveId", "ADJUNCTIVEID", True, "Int32", 7, 0))
            .Add(New FieldMapping("ProofCode", "PROOFCODE", , "String", 16, 3))
            ' IndividualOnly follows the Boolean pattern used in the other maps, with code 16 and
            ' a length of 1.
            .Add(New FieldMapping("IndividualOnly", "INDIVIDUALONLY", , "Boolean", 16, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return adjunctiveMappings
    End Function
End Class
End Namespace
