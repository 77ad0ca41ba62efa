' Describes remote machine records in the REMOTEMACHINE table: a String MachineID passed True as
' the third argument, a description, create and modify fields, two consignment integers and two
' one-character flags. GetMappings builds the list on its first call and keeps it in the Shared
' Mappings field. Every later call returns the same instance, and any change a caller makes to it
' is seen by the rest.
Namespace WIC.Security.Mapping

Public Class RemoteMachineMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Private Shared Mappings As DRALENIA.BPDS.DataAccess.FieldMappings

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        If Mappings Is Nothing Then
            Dim built As New DRALENIA.BPDS.DataAccess.FieldMappings

            With built
                .TableName = "REMOTEMACHINE"
                ' MachineID is a String of size 100 with neither a value generator nor an
                ' auto-assign tag, unlike the Role and PERMISSION IDs.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MachineID", "MACHINEID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUser", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
                ' Property names differ from the columns here: BlockSize maps to
                ' CONSIGNMENTBLOCKSIZE and Threshold maps to CONSIGNMENTTHRESHOLD.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BlockSize", "CONSIGNMENTBLOCKSIZE", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Threshold", "CONSIGNMENTTHRESHOLD", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                ' ForcedCheckIn uses AnsiStringFixedLength while Approved uses String, though both
                ' have size 1.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ForcedCheckIn", "FORCEDCHECKIN", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Approved", "Approved", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
            End With
            Mappings = built
        End If

        Return Mappings
    End Function
End Class
End Namespace
