' Describes how SpiritInfo name/value rows map between object properties and table columns, giving
' each field's type and length and flagging the create/modify audit fields as system-assigned;
' only Name passes True as the third argument.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    ''' <summary>
    ''' Maps name/value rows from SpiritInfo, keyed by Name.
    ''' </summary>
    Public Class SpiritInfoMapping
        Inherits MappingBase

        ''' <summary>
        ''' Builds a new FieldMappings instance on every call rather than sharing one.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "SpiritInfo"
                ' The name can hold up to 30 characters and the value up to 50. Longer settings do
                ' not fit these columns.
                .Add(New FieldMapping("Name", "Name", True, GetType(System.String).Name, DataType.Char, 30))
                .Add(New FieldMapping("Value", "Value", False, GetType(System.String).Name, DataType.Char, 50))
                ' Description allows up to 100 characters.
                .Add(New FieldMapping("Description", "Description", False, GetType(System.String).Name, DataType.Char, 100))
                .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                ' Property and column names differ for the audit dates (CreateDate to CREATEDTTM),
                ' and date fields pass length 0.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                ' Like CreateDate, ModifyDate maps to a differently named column (MODIFYDTTM).
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))

            End With

            Return mappings

        End Function

    End Class

End Namespace
