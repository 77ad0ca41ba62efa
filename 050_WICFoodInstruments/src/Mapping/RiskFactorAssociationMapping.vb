' Maps the RiskFactorAssociation table as a FieldMappings list. The list pairs FoodItemID and
' RiskFactorID with status, age category, breastfeeding, multiples and rule values, then adds a
' set of Decimal quantity columns, a distribution code and the four audit fields. The seven
' leading entries, from FoodItemID through RiskFactorAssociationRule, are the ones passed True,
' and none of the later entries are.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.MessageHandling
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping
   Public Class RiskFactorAssociationMapping
      Inherits MappingBase


      Public Shared Function GetMappings() As FieldMappings

         Dim oMappings As New FieldMappings

         With oMappings

            .TableName = "RiskFactorAssociation"

            ' Property names here repeat the column names exactly, capitals included, so the
            ' mapped object's properties carry the same spellings. Only CreateDate and ModifyDate
            ' differ from their columns, CREATEDTTM and MODIFYDTTM.
            .Add(New FieldMapping("FoodItemID", "FoodItemID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("RiskFactorID", "RiskFactorID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 6))

            ' WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT and Multiples are each one-character
            ' Text codes.
            .Add(New FieldMapping("WICSTATUS", "WICSTATUS", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            .Add(New FieldMapping("AGECATEGORYID", "AGECATEGORYID", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            .Add(New FieldMapping("BREASTFEEDINGAMOUNT", "BREASTFEEDINGAMOUNT", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            .Add(New FieldMapping("Multiples", "Multiples", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            ' RiskFactorAssociationRule is the last entry passed True and, at 25 characters, the
            ' widest Text field in this list.
            .Add(New FieldMapping("RiskFactorAssociationRule", "RiskFactorAssociationRule", True, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 25))

            ' The quantity limits are Decimal with size 0, so a fractional quantity such as 1.5
            ' passes through unchanged.
            .Add(New FieldMapping("InitialQty", "InitialQty", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("MinQty", "MinQty", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("MaxQty", "MaxQty", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("MaxRX", "MaxRX", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("MaxFPIII", "MaxFPIII", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("MaxQtyOnCheck", "MaxQtyOnCheck", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("IncrementQty", "IncrementQty", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            .Add(New FieldMapping("RetailPkgQty", "RetailPkgQty", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0))

            ' Distribution is a one-character Text code that is not passed True.
            .Add(New FieldMapping("Distribution", "Distribution", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.CreateUser))

            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.ModifyDate))
         End With

         Return oMappings

      End Function

   End Class

End Namespace
