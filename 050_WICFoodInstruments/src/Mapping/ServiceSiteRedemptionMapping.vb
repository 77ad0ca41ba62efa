' Maps each row of ServiceSiteRedemptionLog, one redeemed item with its household, member, food
' instrument, food item, UPC, amounts and site, to a FieldMappings list. Only Id is passed True.
' Many entries use the shorter five-argument form of the FieldMapping constructor with no size
' argument. The four audit fields at the end carry their FieldTypeEnum tags.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping
   Public Class ServiceSiteRedemptionMapping
      Inherits MappingBase

#Region "Mappings"

      Public Shared Function GetMappings() As FieldMappings
         Dim oMappings As New FieldMappings

         With oMappings
            .TableName = "ServiceSiteRedemptionLog"

            ' Id is the single entry passed True, and like every Number entry in this list it is
            ' given no size.
            .Add(New FieldMapping("Id", "Id", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            ' StateWicId, FoodItemDescription and Note are Text entries with no size argument,
            ' while code-like Text fields such as FoodItemCategory, UPC and AgencyId are sized.
            .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text))

            .Add(New FieldMapping("FoodInstrumentId", "FoodInstrumentId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("FoodInstrumentSetId", "FoodInstrumentSetId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("DistributionItemId", "DistributionItemId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("FoodItemId", "FoodItemId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("FoodItemCategory", "FoodItemCategory", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))

            .Add(New FieldMapping("FoodItemSubcategory", "FoodItemSubcategory", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

            ' The FoodItemDescription property reads the column named Description.
            .Add(New FieldMapping("FoodItemDescription", "Description", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text))

            .Add(New FieldMapping("UPC", "UPC", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20))

            ' Package size, quantity, claim amount and paid amount are all Decimal, so a quantity
            ' such as 0.5 or an amount such as 3.49 keeps its fraction.
            .Add(New FieldMapping("UPCPackageSizeUnits", "UPCPackageSizeUnits", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("Quantity", "Quantity", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("ClaimAmount", "ClaimAmount", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("PaidAmount", "PaidAmount", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number))

            ' TransactionTypeId is the one Int16 entry, while the other whole-number ids are
            ' Int32.
            .Add(New FieldMapping("TransactionTypeId", "TransactionTypeId", False, "Int16", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("Note", "Note", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text))

            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 3))

            .Add(New FieldMapping("IssuanceNumber", "IssuanceNumber", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            .Add(New FieldMapping("FoodInstrumentItemRedeemedId", "FoodInstrumentItemRedeemedId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            ' FoodInstrumentItemRedeemedId and FoodInstrumentItemRedeemed_AggregatedId are
            ' separate Int32 columns, so one log row can carry both references.
            .Add(New FieldMapping("FoodInstrumentItemRedeemed_AggregatedId", "FoodInstrumentItemRedeemed_AggregatedId", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Number))

            ' The audit properties here are named CreateUser and ModifyUser, not CreateUserId and
            ' ModifyUserId as in the other mappings, while the columns remain CreateUserId and
            ' ModifyUserId.
            .Add(New FieldMapping("CreateUser", "CreateUserId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.CreateUser))

            .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUser", "ModifyUserId", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, FieldTypeEnum.ModifyDate))

         End With

         Return oMappings
      End Function

#End Region

   End Class
End Namespace
