' Two mapping classes each expose a shared GetMappings function that builds a new FieldMappings
' list pairing object properties with database columns. FormulaItemMapping describes V_FORMULAITEM
' with identifiers, codes, flags, a source code, a sort order and an effective/expiration date
' pair, and passes False as the third FieldMapping argument for every column.
' InvalidBFCComboMapping describes INVALIDBFCCOMBO and passes True only for BaseFoodCategoryId. It
' also tags its last four columns with the CreateUserId, CreateDateTime, ModifyUserId and
' ModifyDateTime field types. Neither function keeps state between calls, so callers may invoke
' them in any order.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
'''Mapping specification for view V_FORMULAITEM
''' </summary>
Public Class FormulaItemMapping
    Inherits MappingBase
    ''' <summary>
    ''' Builds the column list for the formula item view. The result is returned through the
    ''' implicit function-name variable rather than an explicit Return, so every Add inside the With
    ''' block applies to the object the caller receives.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        ' A new FieldMappings is created on each call, so a caller that edits the returned list
        ' does not change what later calls return.
        GetMappings = New FieldMappings
        ' Each Add gives the property name, the column name, a flag (False for every column here),
        ' the property type name, the column DataType and, where present, a size and a field type.
        ' Entries appear in the list in the order of the Add calls.
        With GetMappings
            ' The table name is assigned before any column is added and is the only place the view
            ' name appears.
            .TableName = "V_FORMULAITEM"
            '  FoodItemId
            .Add(New FieldMapping("FoodItemId", _
                                  "FOODITEMID", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
            '  FoodItemFormulaId
            .Add(New FieldMapping("FoodItemFormulaId", _
                                  "FOODITEMFORMULAID", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))

            '  ClassificationCode
            .Add(New FieldMapping("ClassificationCode", _
                                  "CLASSIFICATIONCODE", _
                                  False, _
                                  "String", _
                                  DataType.str))
            '  Description
            .Add(New FieldMapping("Description", _
                                  "DESCRIPTION", _
                                  False, _
                                  "String", _
                                  DataType.str))


            '  IsActive
            .Add(New FieldMapping("IsActive", _
                                  "ACTIVE", _
                                  False, _
                                  "Boolean", _
                                  DataType.str, _
                                  1))

            '  FormulaType
            .Add(New FieldMapping("FormulaType", _
                                  "FORMULATYPE", _
                                  False, _
                                  "String", _
                                  DataType.chr, _
                                  1))

            '  FormulationBase
            .Add(New FieldMapping("FormulationBase", _
                                  "FORMULATIONBASE", _
                                  False, _
                                  "String", _
                                  DataType.chr, _
                                  1))

            '  Source Codes
            .Add(New FieldMapping("Sourcecd", _
                                  "SOURCECD", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  2))


            ' BaseFoodCategoryId is a one-character string here, the same type and size it has as
            ' the first column of InvalidBFCComboMapping, so a change to its width belongs in both
            ' places.
            .Add(New FieldMapping("BaseFoodCategoryId", _
                                   "BASEFOODCATEGORYID", _
                                   False, _
                                   "String", _
                                   DataType.str, _
                                   1))
            '  Effective date
            .Add(New FieldMapping("EffectiveDate", _
                                   "EFFECTIVEDATE", _
                                   False, _
                                   "Date", _
                                   DataType.dte, _
                                   0))
            'expiration date
            .Add(New FieldMapping("ExpirationDate", _
                                    "EXPIRATIONDATE", _
                                    False, _
                                    "Date", _
                                    DataType.dte, _
                                    0))

            'Sort order:
            .Add(New FieldMapping("SortOrder", _
                                  "SortOrder", _
                                  False, _
                                  "Int32", _
                                  DataType.long, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.Normal))
        End With

    End Function
End Class

''' <summary>
'''Mapping specification for table dbo.INVALIDBFCCOMBO
''' </summary>
Public Class InvalidBFCComboMapping
    Inherits MappingBase
    ''' <summary>
    ''' Builds the column list for INVALIDBFCCOMBO with the same function-name return pattern as
    ''' FormulaItemMapping.GetMappings, returning a fresh instance on each call.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        GetMappings = New FieldMappings
        ' BaseFoodCategoryId is sized 1, while OtherBaseFoodCategoryId is sized 30, so values of
        ' the second column are not limited to the width of the first. BaseFoodCategoryId is also
        ' the only column passed True as the third argument.
        With GetMappings
            ' The four columns after the two category identifiers carry explicit field types
            ' rather than Normal, and each is given a size of 20 for user IDs or 0 for dates.
            .TableName = "INVALIDBFCCOMBO"
            '  BaseFoodCategoryId
            .Add(New FieldMapping("BaseFoodCategoryId", _
                                  "BASEFOODCATEGORYID", _
                                  True, _
                                  "String", _
                                  DataType.str, _
                                  1))

            '  OtherBaseFoodCategoryId
            .Add(New FieldMapping("OtherBaseFoodCategoryId", _
                                  "OTHERBASEFOODCATEGORYID", _
                                  False, _
                                  "String", _
                                  DataType.str, _
                                  30))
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
