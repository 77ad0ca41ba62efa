' Maps appeal properties to the APPEAL table's columns and returns a new FieldMappings on each
' call. After the record's own fields come four audit entries. Their last argument gives each one
' a FieldTypeEnum role: create user, create timestamp, modify user or modify timestamp.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

	''' <summary>
    ''' Models the database mapping for APPEAL
    ''' </summary>    
    Public Class AppealMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "APPEAL"
                ' AppealId is the only entry passed True as the third argument. It is an Int32
                ' with no size.
                .Add(New FieldMapping("AppealId", "APPEALID", True, "Int32", DataType.DbInt))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                ' Property and column names differ here, for example AppealTypeCode to APPEALTYPE
                ' and FileDate to FILEDDATE, so renaming a property must leave the column text as
                ' it is.
                .Add(New FieldMapping("AppealTypeCode", "APPEALTYPE", False, "String", DataType.DbString, 3))
                .Add(New FieldMapping("FileDate", "FILEDDATE", False, "Date", DataType.DbDate))
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.DbString, 4000))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.DbString, 1))
                ' The audit entries pass a size (20 for user ids, 0 for dates) because the
                ' FieldTypeEnum is the argument that follows it.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateTimeStamp))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyTimeStamp))
            End With

            Return map

        End Function

    End Class

End Namespace
