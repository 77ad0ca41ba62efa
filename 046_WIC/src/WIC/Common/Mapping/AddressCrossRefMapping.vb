' Builds the mapping between AddressCrossRef table columns and object properties, including a key
' that a stored procedure generates on insert. A cross-reference row links an address ID and
' address type to a row of another table, named by table name and key.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports System.Xml.Serialization

Namespace WIC.Common.Mapping

    ''' 
    ''' <Summary>
    ''' Defines the fields in the AddressCrossRef table for AddressCrossRef properties
    ''' </Summary>
    ''' 
    Public Class AddressCrossRefMapping
        Inherits MappingBase


        Public Shared Shadows Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            ' Configured to call the procedure GetNextValue on insert with keycode
            ' "AddressCrossRef", the current user name and an empty AddressCrossRefID. The result
            ' is written into the AddressCrossRefID property.
            Dim r As New ValueGenerator
            r.By = DRALENIA.BPDS.ValueGenerator.Method.Proc
            r.Function = "GetNextValue"
            r.Parameters.Add("keycode", "AddressCrossRef")
            ' The identity is read each time GetMappings runs, so the mappings carry the name of
            ' whichever principal is current on the calling thread.
            r.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            r.Parameters.Add("AddressCrossRefID", "")
            r.On = ValueGenerator.Mode.OnInsert
            r.OutputPropertyName = "AddressCrossRefID"

            With mappings
                .TableName = "AddressCrossRef"
                ' The only entry flagged True and the only one given the generator, marking it as
                ' the generated key.
                .Add(New FieldMapping("AddressCrossRefID", "AddressCrossRefID", True, "Int32", DataType.Int32, 0, r))
                ' TableName allows 8 characters and TableKey 10, so they hold the name and key of
                ' the row that owns the address. Int32 and date entries pass 0 for length.
                .Add(New FieldMapping("TableName", "TableName", False, "String", DataType.String, 8))
                .Add(New FieldMapping("TableKey", "TableKey", False, "String", DataType.String, 10))
                .Add(New FieldMapping("AddressID", "AddressID", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("AddressType", "AddressType", False, "String", DataType.String, 5))
                .Add(New FieldMapping("Active", "Active", False, "String", DataType.String, 1))
                ' The audit fields are tagged: create fields for insert concurrency and modify
                ' fields for update concurrency. The date fields use the date-only variants.
                .Add(New FieldMapping("CreateUserID", "CreateUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertConcurrency))
                ' Here the two names differ: CreateDate on one side and CreateDtTm on the other,
                ' and likewise ModifyDate and ModifyDtTm below.
                .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateOnlyInsertConcurrency))
                .Add(New FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateConcurrency))
                .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateOnlyUpdateConcurrency))
            End With
            Return mappings
        End Function
    End Class

End Namespace
