' Maps unsigned certified participant list items onto V_UNSIGNED_CERTIFIED_PARTICIPANTS. No entry
' is passed True, and all three are read as strings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class SignatureListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "V_UNSIGNED_CERTIFIED_PARTICIPANTS"
            ' The StateWicId property reads the RIGHTSESIGNID column, not a column of its own
            ' name.
            .Add(New FieldMapping("StateWicId", "RIGHTSESIGNID", False, "String", DataType.String, 0))
            .Add(New FieldMapping("ParticipantName", "PARTICIPANTNAME", False, "String", DataType.String, 0))
            .Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "String", DataType.String))
        End With

        Return map
    End Function

End Class
End Namespace
