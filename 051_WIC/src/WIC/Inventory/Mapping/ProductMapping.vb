' Defines how a product is stored in PRODUCT: a generated key, manufacturer and brand ids, class
' and subclass codes, unit and equivalent measures, status and the four audit columns. GetMappings
' configures the generator, adds every entry to a new FieldMappings and returns it, so each call
' stands alone. The generator receives the keycode Product and the current user's name and reports
' its result into ProductId. Short codes sit in 1- to 3-character columns, and several property
' names differ from their column names.
Imports System.Threading
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class ProductMapping
    Inherits MappingBase


    ''' <summary>
    ''' The user name that goes to the generator is captured during this call, so a reused result
    ''' carries the name of the user who built it.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim theMappings As New FieldMappings

        ' Uses the Function method with GetNextValue and the keycode Product, the same pattern the
        ' order mappings use with their own keycodes.
        Dim theValueGenerator As New DRALENIA.BPDS.ValueGenerator
        theValueGenerator.By = DRALENIA.BPDS.ValueGenerator.Method.Function
        theValueGenerator.Function = "GetNextValue"

        'Create the value generator parameters
        theValueGenerator.Parameters.Add("keycode", "Product")
        ' Read once here from the calling thread's principal.
        theValueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        ' Registers an empty ProductId parameter under the same name as OutputPropertyName below,
        ' which names the property that receives the new key.
        theValueGenerator.Parameters.Add("ProductId", "")

        ' The generator is tied to creation of a record through Mode.Create.
        theValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.Create
        theValueGenerator.OutputPropertyName = "ProductId"

        With theMappings

            .TableName = "PRODUCT"

            'Will not be automatically inserted or updated because option=isKeyField 
            .Add(New FieldMapping("ProductId", _
                                  "PRODUCTID", _
                                  True, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  theValueGenerator))
            ' ManufacturerId and ManufacturerBrandId are flagged RequiredField, while
            ' ManufacturerBrandTypeId, right after, passes no field type.
            .Add(New FieldMapping("ManufacturerId", _
                                  "MANUFACTURERID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            .Add(New FieldMapping("ManufacturerBrandId", _
                                  "MANUFACTURERBRANDID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.RequiredField))
            .Add(New FieldMapping("ManufacturerBrandTypeId", _
                                  "MANUFACTURERBRANDTYPEID", _
                                  False, _
                                  "Int32", _
                                  DataType.Integer, _
                                  0))
            ' ProductClass is stored in the CLASS column as a 2-character code, the same size as
            ' SubClass, while the use and type codes below take 1 character each.
            .Add(New FieldMapping("ProductClass", _
                                  "CLASS", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))

            .Add(New FieldMapping("SubClass", _
                                  "SUBCLASS", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))
            ' The Code suffix is dropped in the column names: SubClassUseCode goes to SUBCLASSUSE
            ' and SubClassTypeCode to SUBCLASSTYPE.
            .Add(New FieldMapping("SubClassUseCode", _
                                  "SUBCLASSUSE", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  1))
            .Add(New FieldMapping("SubClassTypeCode", _
                                  "SUBCLASSTYPE", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  1))
            ' UnitOfMeasure takes 2 characters. BaseFoodCategoryId, despite its Id suffix, is
            ' mapped as a 3-character string rather than an integer.
            .Add(New FieldMapping("UnitOfMeasure", _
                                  "UNITOFMEASURE", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))
            .Add(New FieldMapping("BaseFoodCategoryId", _
                                  "BASEFOODCATEGORYID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  3))
            ' WicEquivalentUOM is a 3-character string, one character longer than UnitOfMeasure.
            .Add(New FieldMapping("WicEquivalentUOM", _
                                  "WICEQUIVALENTUOM", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  3))
            ' This entry passes neither a length nor a field type, only the property, column and
            ' type names.
            .Add(New FieldMapping("WicEquivalentPkgUnits", _
                                  "WICEQUIVALENTPKGUNITS", _
                                  False, _
                                  "Decimal", _
                                  DataType.Integer))
            ' The property is named Status here, while the order mappings use StatusCode for their
            ' STATUS columns. Both are 2 characters.
            .Add(New FieldMapping("Status", _
                                  "STATUS", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  2))
            ' The four audit entries are recognised by field type, with 20-character user ids and
            ' the date columns CREATEDTTM and MODIFYDTTM.
            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.DateTime, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        ' The returned set owns the generator configured at the top of this call.
        Return theMappings

    End Function


End Class


End Namespace
