' Builds the mapping between the Address table's columns and the Address object's properties:
' street lines, city, state, ZIP and audit stamps. The AddressID key is filled on insert by a
' stored-procedure generator.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Common.Mapping


    ''' 
    ''' <Summary>
    ''' Defines the fields in the Address table mapped to the logical Address object
    ''' </Summary>
    ''' 
    Public Class AddressMapping
        Inherits MappingBase


        Public Shared Shadows Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            'Use the following when keys are identities
            Dim r As New ValueGenerator
            r.By = DRALENIA.BPDS.ValueGenerator.Method.Proc
            r.Function = "GetNextValue"
            r.Parameters.Add("keycode", "Address")
            ' Taken when GetMappings is called, so the recorded user is whoever is the current
            ' principal on the calling thread at that moment.
            r.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            r.Parameters.Add("AddressID", "")
            r.[On] = ValueGenerator.Mode.OnInsert
            r.OutputPropertyName = "AddressID"

            With mappings
                .TableName = "Address"
                ' The only mapping marked True and given the generator r, so AddressID is the
                ' generated key.
                .Add(New FieldMapping("AddressID", "AddressID", True, "Int32", DataType.Int32, 0, r))
                .Add(New FieldMapping("Address1", "Address1", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Address2", "Address2", False, "String", DataType.String, 50))
                .Add(New FieldMapping("City", "City", False, "String", DataType.String, 30))
                ' StateCd allows 2 characters, and ZIPCode allows 9, enough for a ZIP+4 stored
                ' without its hyphen.
                .Add(New FieldMapping("StateCd", "StateCd", False, "String", DataType.String, 2))
                .Add(New FieldMapping("ZIPCode", "ZIPCode", False, "String", DataType.String, 9))
                ' The create fields are flagged for insert concurrency and the modify fields for
                ' update concurrency. The date variants are date-only.
                .Add(New FieldMapping("CreateUserID", "CreateUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertConcurrency))
                ' The property name CreateDate differs from the column name CreateDtTm, as
                ' ModifyDate differs from ModifyDtTm below.
                .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateOnlyInsertConcurrency))
                .Add(New FieldMapping("ModifyUserID", "ModifyUserID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateConcurrency))
                .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateOnlyUpdateConcurrency))
            End With
            Return mappings
        End Function

    End Class

End Namespace
