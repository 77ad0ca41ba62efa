' Maps one text property, Sqltext, to the SQLText column of V_INELIGIBILITY, up to 747 characters,
' with no True-flagged or audit fields; each call builds a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IneligibleMemberListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "V_INELIGIBILITY"
                .Add(New FieldMapping("Sqltext", "SQLText", False, "String", DataType.String, 747))
            End With

            Return fms
        End Function

    End Class
End Namespace
