' Builds the mapping shared in shape by every string table: an integer ID key, a hash, a
' description and audit columns. Only the table name, key column and ID procedure vary between
' tables. StringTableRow subclasses call this with fixed names from their GetMappings overrides.
Namespace WIC.Common.Mapping
Public Class StringTableRowMapping
	Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
	'	Returns:  FieldMappings()
    '
    '	Parms:		TableName
    '				StoredProcName				- name of SP used to get ID
    '				PrimaryKeyFieldName		    - name of primary key field
    '
    '-----------------------------------------------------------------------------
	Public Shared Function GetMappings(ByVal TableName As String, ByVal StoredProcedureName As String, ByVal PrimaryKeyName As String) As DRALENIA.BPDS.DataAccess.FieldMappings
		Dim lFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings()

		' A new value generator is built on each call from the given procedure and key names and
		' attached to the key entry, so each mapping carries its own generator.
		Dim lIDValueGenerator As DRALENIA.BPDS.ValueGenerator = Utilities.CreateValueGenerator(StoredProcedureName, PrimaryKeyName)

		With lFieldMappings
			.TableName = TableName
			' The property is always ID, whatever the key column is called, so one ID property in
			' StringTableRow serves every subclass.
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ID", PrimaryKeyName, True, "Int32", DRALENIA.BPDS.DataAccess.DataType.SmallInteger, lIDValueGenerator))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SHA1Hash", "SHA1Hash", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 28))
            ' Description has no length argument, unlike the other text columns.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "Description", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertTimeStamp))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
			.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateTimeStamp))
		End With

		Return lFieldMappings
	End Function
End Class
End Namespace
