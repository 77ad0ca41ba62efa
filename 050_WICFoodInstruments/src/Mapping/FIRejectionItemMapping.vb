' Maps the V_FOODINSTRUMENT_REJECTION_INFO view to a rejection row of serial number, reason code,
' date and description. GetMappings returns a new FieldMappings with no key field.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

    Public Class FIRejectionItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings

                .TableName = "V_FOODINSTRUMENT_REJECTION_INFO"

                .Add(New FieldMapping("SerialNumber", "SerialNo", False, DataType.CHAR, length:=8))
                ' The reason code is VARCHAR with no length given, unlike the fixed-length CHAR
                ' fields beside it.
                .Add(New FieldMapping("RejectionReasonCode", "RejectionCode", False, "String", DataType.VARCHAR))
                .Add(New FieldMapping("RejectionDate", "RejectionDate", False, DataType.DATE))
                .Add(New FieldMapping("RejectionReasonDesc", "RejectionDescription", False, DataType.CHAR, length:=135))

            End With

            Return mappings

        End Function

    End Class

End Namespace
