' Returns a new FieldMappings for SEQNUMBERS with two entries: KeyCode, flagged True, and
' LastNumberUsed.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping
Public Class SequenceNumberMapping
    Inherits Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim map As New FieldMappings
        With map
            .TableName = "SEQNUMBERS"

            .Add(New FieldMapping("KeyCode", "KEYCODE", True, "String", DataType.String, 30))

            ' LastNumberUsed is the only entry in these mappings tagged OracleTriggerManaged. As
            ' an Int32, it passes 0 as its length.
            .Add(New FieldMapping("LastNumberUsed", _
                                              "LASTNUMBERUSED", _
                                              False, _
                                              "Int32", _
                                              DataType.Int32, _
                                              0, _
                                              FieldMapping.FieldTypeEnum.OracleTriggerManaged))

        End With
        Return map
    End Function

End Class
End Namespace
