' Builds the field mapping for the HIGHRISKVOLSCORE table and returns it as a FieldMappings
' holding the table name, each property-to-column pair with its data type, and a default sort
' order. Every call creates a new FieldMappings and OrderbyClause, so callers never share an
' instance.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
''' <summary>
''' Volume score bands per effective date.
''' </summary>
Public Class HighRiskVolumeScoreMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings
        ' The sort clause is filled inside the With block and is only attached to the mapping at
        ' the end.
        Dim ob As New OrderbyClause

        With m
            .TableName = "HIGHRISKVOLSCORE"
            ' EffectiveDate and VolumeScore together form the key: one row per score per date.
            .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", True, , DataType.Date))
            .Add(New FieldMapping("VolumeScore", "VOLUMESCORE", True, "Decimal", DataType.Decimal))
            ' Both bounds carry the same decimal settings, including the trailing size argument of
            ' 5.
            .Add(New FieldMapping("LowAmount", "LOWAMOUNT", , "Decimal", DataType.Decimal, 5))
            .Add(New FieldMapping("HighAmount", "HIGHAMOUNT", , "Decimal", DataType.Decimal, 5))
            'AUDIT...
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            ' Audit columns are marked by their FieldTypeEnum role rather than being plain data
            ' fields.
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

            ' Groups rows by date, then by score ascending within each date.
            ob.Add("EffectiveDate", SortDirection.Ascending)
            ob.Add("VolumeScore", SortDirection.Ascending)

            .OrderBy = ob
        End With

        Return m
    End Function

End Class
End Namespace
