' Builds the field layout for the ADJUNCTIVEINCOMEELIGIBILITY table: an id, a type, a name, two
' Boolean flags and create/modify audit fields, returned as a new FieldMappings on each call.
' Unlike the other mapping classes here, it does not inherit MappingBase, so GetMappings is a
' plain shared function with nothing to shadow.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class AdjunctiveIncomeEligibilityMapping

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "ADJUNCTIVEINCOMEELIGIBILITY"
            ' Only ADJUNCTIVEID has True as the third argument. The Int entries pass 0 and the
            ' DateTime entries Nothing for length.
            .Add(New FieldMapping("AdjunctiveId", "ADJUNCTIVEID", True, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("AdjunctiveType", "ADJUNCTIVETYPE", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("Name", "NAME", False, "String", DataType.VarChar, 50))
            ' Active and IndividualOnly are typed Boolean on the property side but declared as
            ' one-character VarChar columns. No conversion between the two is done in this class.
            .Add(New FieldMapping("Active", "ACTIVE", False, "Boolean", DataType.VarChar, 1))
            .Add(New FieldMapping("IndividualOnly", "INDIVIDUALONLY", False, "Boolean", DataType.VarChar, 1))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.VarChar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mappings

    End Function

End Class
End Namespace
