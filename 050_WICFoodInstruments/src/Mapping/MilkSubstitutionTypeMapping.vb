' Describes the MILKSUBSTITUTIONTYPE table as a FieldMappings list: an id of up to 2 characters, a
' description, the four audit fields and a Decimal conversion factor. Importing FieldMapping lets
' FieldTypeEnum be written without qualification.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping
   Public Class MilkSubstitutionTypeMapping
      Inherits MappingBase

#Region "Mappings"

      Public Shared Function GetMappings() As FieldMappings
         Dim oMappings As New FieldMappings

         With oMappings
            .TableName = "MILKSUBSTITUTIONTYPE"

            ' The id property is bound to a column that shares the table's name,
            ' MILKSUBSTITUTIONTYPE. It is the one entry passed True.
            .Add(New FieldMapping("MilkSubstitutionTypeId", "MILKSUBSTITUTIONTYPE", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))

            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 60))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.CreateUser))

            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.ModifyDate))

            ' QtsConversionFactor keeps the column's mixed-case name, and as a Decimal it can hold
            ' a fractional factor.
            .Add(New FieldMapping("QtsConversionFactor", "QtsConversionFactor", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0, FieldTypeEnum.None))

         End With

         Return oMappings
      End Function

#End Region

   End Class
End Namespace
