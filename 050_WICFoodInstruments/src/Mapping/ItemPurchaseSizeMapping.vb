' Builds the column list for the ITEMPURCHASESIZE table, which links a food item to distribution
' items with a quantity, linkage type and conversion factor, plus four audit columns tagged with
' create and modify field types. Before the list is filled, a ValueGenerator is set to call the
' GetNextValue stored procedure on insert and to write its output into ItemPurchaseSizeId. That
' generator is passed to the FieldMapping constructor of the ItemPurchaseSizeId entry only, which
' is also the one column given True as the third argument.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
''' <summary>
'''Mapping specification for table dbo.ITEMPURCHASESIZE
''' </summary>
Public Class ItemPurchaseSizeMapping
    Inherits MappingBase
    ''' <summary>
    ''' Each call creates a new FieldMappings and a new ValueGenerator, so the generator's parameter
    ''' values reflect the state at the moment of the call.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        GetMappings = New FieldMappings
        ' The generator is a local object that reaches the caller only through the
        ' ItemPurchaseSizeId FieldMapping added below.
        Dim ItemPurchaseSizeIdValueGenerator As New ValueGenerator
        ItemPurchaseSizeIdValueGenerator.By = ValueGenerator.Method.StoredProcedure
        ItemPurchaseSizeIdValueGenerator.Function = "GetNextValue"
        ' The procedure receives the fixed key code ItemPurchaseSize, matching this table's name.
        ItemPurchaseSizeIdValueGenerator.Parameters.Add("Keycode", "ItemPurchaseSize")
        ' The user name is read from Thread.CurrentPrincipal when GetMappings runs, not when an
        ' insert happens. A FieldMappings built under one identity therefore carries that
        ' identity's name into any insert that uses it.
        ItemPurchaseSizeIdValueGenerator.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        ' This parameter is added with an empty string value and shares its name with the
        ' OutputPropertyName set two lines below.
        ItemPurchaseSizeIdValueGenerator.Parameters.Add("ItemPurchaseSizeId", "")
        ' Mode.Insert ties the generator to inserts only.
        ItemPurchaseSizeIdValueGenerator.On = ValueGenerator.Mode.Insert
        ItemPurchaseSizeIdValueGenerator.OutputPropertyName = "ItemPurchaseSizeId"
        With GetMappings
            ' ItemPurchaseSizeId is the only entry given True as the third argument and the only
            ' one given a generator in place of a field type.
            .TableName = "ITEMPURCHASESIZE"
            '  ItemPurchaseSizeId
            .Add(New FieldMapping("ItemPurchaseSizeId", _
                                  "ITEMPURCHASESIZEID", _
                                  True, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  ItemPurchaseSizeIdValueGenerator))
            '  FoodItemId
            .Add(New FieldMapping("FoodItemId", _
                                  "FOODITEMID", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0))
            '  DistributionItemId
            .Add(New FieldMapping("DistributionItemId", _
                                  "DISTRIBUTIONITEMID", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0))
            '  Quantity
            .Add(New FieldMapping("Quantity", _
                                  "QUANTITY", _
                                  False, _
                                  "Decimal", _
                                  DataType.long, _
                                  0))
            '  LinkageType
            .Add(New FieldMapping("LinkageType", _
                                  "LINKAGETYPE", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  1))
            '  LinkedDistributionItemId
            .Add(New FieldMapping("LinkedDistributionItemId", _
                                  "LINKEDDISTRIBUTIONITEMID", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
            '  ConversionFactor
            .Add(New FieldMapping("ConversionFactor", _
                                  "CONVERSIONFACTOR", _
                                  False, _
                                  "Decimal", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
            '  CreateUserId
            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.CreateUserId))
            '  CreateDate
            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.CreateDateTime))
            '  ModifyUserId
            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.ModifyUserId))
            '  ModifyDate
            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.dte, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.ModifyDateTime))
        End With
    End Function
End Class
End Namespace
