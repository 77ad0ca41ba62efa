' Builds the list of field mappings that ties the fiscal-year item's properties to the columns of
' the FISCALYEAR table. The shared GetMappings method creates a new FieldMappings collection and
' sets its table name. It then adds one FieldMapping per column: the identifier, a ready flag, a
' sent date and four audit columns. Each FieldMapping gets a property name, a column name, a flag,
' a .NET type name, a DataType and a size, and the audit entries also get a FieldTypeEnum role.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
   ''' <summary>
   ''' Database mapping class for the FISCALYEAR table.
   ''' </summary>
   Public Class FiscalYearItemMapping
      Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

      Public Shared Function GetMappings() As FieldMappings
         ' Note: The records are kept in the Table in the same order they are written here.
         Dim result As New FieldMappings
         With result
            .TableName = "FISCALYEAR"
            ' FiscalYearId is the only entry in this document that passes True as the third
            ' argument, and its column is a four-character VarChar.
            .Add(New FieldMapping( _
                "FiscalYearId", _
                "FISCALYEARID", _
                True, _
                "String", _
                DataType.VarChar, _
                4))
            ' A Boolean property sits over a one-character VarChar column, so turning the stored
            ' character into True or False is left to the code that consumes these mappings.
            .Add(New FieldMapping("IsReadyToSend", "READYTOSEND", False, "Boolean", DataType.VarChar, 1))
            .Add(New FieldMapping("SentDate", "SENTDATE", False, "Date", DataType.Datetime, 0))
            ' Each of the four audit entries names its role as a seventh argument (CreateUser,
            ' CreateDate, ModifyUser, ModifyDate), which the other entries here leave off.
            .Add(New FieldMapping( _
                "CreateUserId", _
                "CREATEUSERID", _
                False, _
                "String", _
                DataType.VarChar, _
                20, _
                FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping( _
                "CreateDate", _
                "CREATEDTTM", _
                False, _
                "Date", _
                DataType.Datetime, _
                0, _
                FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping( _
                "ModifyUserId", _
                "MODIFYUSERID", _
                False, _
                "String", _
                DataType.VarChar, _
                20, _
                FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping( _
                "ModifyDate", _
                "MODIFYDTTM", _
                False, _
                "Date", _
                DataType.Datetime, _
                0, _
                FieldMapping.FieldTypeEnum.ModifyDate))
         End With
         ' Every call builds a new collection, so a caller that changes the returned mappings does
         ' not affect other callers.
         Return result
      End Function
   End Class
End Namespace
