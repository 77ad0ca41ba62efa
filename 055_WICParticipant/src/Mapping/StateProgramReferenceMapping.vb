' Maps just Identifier, Description and ReferralState of REFAGENCYSTATE, the same table and key
' entry used by StateProgramReferenceListItemMapping. A change to these columns has to be made in
' both maps.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StateProgramReferenceMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "REFAGENCYSTATE"
            .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ReferralState", "REFERRALSTATECD", False, "String", DataType.String, 2))
        End With

        Return map
    End Function

End Class
End Namespace
