' Builds the field list for the VENDORNOTE table and attaches a generator, so a new note gets its
' VendorNoteId from the GetNextValue stored procedure on create. The generator's parameters are
' filled in when GetMappings runs. Each collection therefore carries the user name of the thread
' that built it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

Public Class VendorNoteMapping
    Inherits Base.MappingBase

#Region "Public Shared Function: GetMapping"

    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings
        Dim vg As New ValueGenerator

        With vg
            .By = ValueGenerator.Method.StoredProcedure
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "VendorNote")
            ' Identity.Name is read when the mappings are built, not when the note is saved. A
            ' collection reused for another user still passes the first caller's name.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("VendorNoteId", String.Empty)
            .On = ValueGenerator.Mode.Create
            .OutputPropertyName = "VendorNoteId"
        End With

        With mappings

            .TableName = "VENDORNOTE"

            ' VendorNoteId is the only mapping here whose third argument is True. It is Int32 over
            ' Decimal like other identifiers but, unlike them, it is not marked ReadOnly.
            .Add(New FieldMapping("VendorNoteId", "VENDORNOTEID", True, "Int32", DataType.Decimal, 0, vg))
            ' VendorId uses the same type and length 6 as VENDORID in VendorMapping, so a note's
            ' vendor reference has the size of a vendor identifier.
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Text", "TEXT", False, "String", DataType.String, 4000))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.OnCreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.OnCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.OnModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.OnModifyDate))

        End With

        Return mappings

    End Function

#End Region

End Class

End Namespace
