' Maps GranteeID and AgencyID, the two fields given True as third argument, plus the four audit
' fields to the GRANTEECLINIC table, and sorts results ascending by GranteeID.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class GranteeClinicMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings
        ' The order clause is built on its own and only becomes part of m once it is assigned to
        ' OrderBy at the end of the With block.
        Dim ob As New OrderbyClause

        With m

            .TableName = "GRANTEECLINIC"

            .Add(New FieldMapping("GranteeID", "GRANTEEID", True, , DataType.Int32))
            .Add(New FieldMapping("AgencyID", "AGENCYID", True, , DataType.String, 3))

            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

            ' The sort entry names the property GranteeID from the first mapping above, so
            ' renaming that property means changing this string too.
            ob.Add("GranteeID", SortDirection.Ascending)

            .OrderBy = ob
        End With

        Return m
    End Function

End Class

End Namespace
