' Maps FoodInstrumentItemDetail to the FOODINSTRUMENTITEMDETAIL table. Each row is linked to a
' food instrument, its set, a household EBT change and a distribution item, and carries category
' codes, quantity, transaction type, file name and create/modify audit columns. GetMappings builds
' a new FieldMappings on each call. Unlike FoodDistributionItemMapping, no ValueGenerator is
' attached, so DetailItemId gets no generated value through this mapping.
Namespace Mapping
    '''<summary>Mapping definition class for entity FoodInstrumentItemDetail.</summary>
    Public Class FoodInstrumentItemDetailMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        '''<summary>
        ''' Returns the field mappings for entity FoodInstrumentItemDetail
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

            mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings

                .TableName = "FOODINSTRUMENTITEMDETAIL"

                ' DetailItemId, DistributionItemId, HouseholdChangeEBTId and FoodInstrumentSetId
                ' pass True as the third argument; FoodInstrumentId, though also tagged Key,
                ' passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DetailItemId", "DETAILITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                ' The properties FoodCategoryCode and FoodSubCategoryCode read the FOODCATEGORYCD
                ' and FOODSUBCATEGORYCD columns, so their property names differ from those used
                ' for the same columns in FoodDistributionItemMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodCategoryCode", "FOODCATEGORYCD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodSubCategoryCode", "FOODSUBCATEGORYCD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                ' ItemQuantity is a Decimal property declared with DataType.NumberLong, so a
                ' quantity such as 1.5 can be held on the entity.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TransactionTypeId", "TRANSACTIONTYPEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 10))
                ' The create pair carries InsertOnly and InsertOnlyDtTm tags and the modify pair
                ' carries UpdateOnly and UpdateOnlyDtTm, the same audit tagging as the other table
                ' mappings in this namespace.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnlyDtTm))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnlyDtTm))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdChangeEBTId", "HOUSEHOLDCHANGEEBTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentSetId", "FOODINSTRUMENTSETID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Filename", "FILENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 15))

            End With

            Return mappings

        End Function

    End Class
End Namespace 'WIC.FoodInstruments.Mapping
