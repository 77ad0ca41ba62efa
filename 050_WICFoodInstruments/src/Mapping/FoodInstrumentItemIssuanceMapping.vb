' Maps the V_FoodInstrumentItemIssuances view to FoodInstrumentItemIssuance. Each row gives a food
' instrument's distribution item, quantity, food item, description, linkage type and linked
' distribution ID. GetMappings returns a new FieldMappings per call with no sort order, and every
' numeric field is tagged Key.
Namespace Mapping
'''<summary>Mapping definition class for entity FoodInstrumentItemIssuance.</summary>
Public Class FoodInstrumentItemIssuanceMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    '''<summary>
    ''' Returns the field mappings for entity FoodInstrumentItemIssuance
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings

            .TableName = "V_FoodInstrumentItemIssuances"

            ' FoodInstrumentId and DistributionItemId pass True as the third argument; the other
            ' Key-tagged numbers pass False.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodItemId", "FOODITEMID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 60))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LinkageType", "LINKAGETYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
            ' The property is spelled LinkedDsitributionId and reads the column
            ' LINKEDDISTRIBUTIONID, so any code that refers to the property by name must use this
            ' spelling.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LinkedDsitributionId", "LINKEDDISTRIBUTIONID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))

        End With

        Return mappings

    End Function

End Class
End Namespace 'WIC.FoodInstruments.Mapping
